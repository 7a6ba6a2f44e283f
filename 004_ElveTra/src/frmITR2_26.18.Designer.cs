#pragma warning disable IDE1006 // Naming Styles
namespace ElveTra
{
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;
    using BriteRex.API21;

    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Imports  the schedule  112A  115AD.
        /// </summary>
        /// <param name="objJSon">The obj json.</param>
        private void ImportSchedule112A_115AD(ref ITR2_26MainJson objJSon)
        {
            short NoOfRows = 0;
            ITR2_26MainJson.ITRJson.Schedule112A115ADTypeJson item;
            SheetView obj;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls))
                {
                    foreach (var currentItem in objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls)
                    {
                        item = currentItem;
                        if (NoOfRows >= sprCG112A_Sheet1.RowCount)
                        {
                            SheetView obj2 = sprCG112A_Sheet1;
                            obj = obj2;
                            checked
                            {
                                obj2.RowCount = obj.RowCount + 1;
                            }
                        }

                        sprCG112A_Sheet1.Cells[NoOfRows, 0].Value = item.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[NoOfRows, 2].Text = item.ISINCode;
                        sprCG112A_Sheet1.Cells[NoOfRows, 3].Text = item.ShareUnitName;
                        sprCG112A_Sheet1.Cells[NoOfRows, 4].Value = item.NumSharesUnits;
                        sprCG112A_Sheet1.Cells[NoOfRows, 5].Value = item.SalePricePerShareUnit;
                        sprCG112A_Sheet1.Cells[NoOfRows, 6].Value = item.TotSaleValue;
                        sprCG112A_Sheet1.Cells[NoOfRows, 7].Value = item.CostAcqWithoutIndx;
                        sprCG112A_Sheet1.Cells[NoOfRows, 8].Value = item.AcquisitionCost;
                        sprCG112A_Sheet1.Cells[NoOfRows, 9].Value = item.LTCGBeforelowerB1B2;
                        sprCG112A_Sheet1.Cells[NoOfRows, 10].Value = item.FairMktValuePerShareunit;
                        sprCG112A_Sheet1.Cells[NoOfRows, 11].Value = item.TotFairMktValueCapAst;
                        sprCG112A_Sheet1.Cells[NoOfRows, 12].Value = item.ExpExclCnctTransfer;
                        sprCG112A_Sheet1.Cells[NoOfRows, 13].Value = item.TotalDeductions;
                        sprCG112A_Sheet1.Cells[NoOfRows, 14].Value = item.Balance;
                        checked
                        {
                            ++NoOfRows;
                        }
                    }
                }

                this.sprCG112A_Change(null, null);
            }

            NoOfRows = 0;
            ITR2_26MainJson.ITRJson.Schedule112A115ADTypeJson item2;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (var currentItem in objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls)
                    {
                        item2 = currentItem;
                        if (NoOfRows >= sprCG115AD_Sheet1.RowCount)
                        {
                            SheetView obj3 = sprCG115AD_Sheet1;
                            obj = obj3;
                            checked
                            {
                                obj3.RowCount = obj.RowCount + 1;
                            }
                        }

                        sprCG115AD_Sheet1.Cells[NoOfRows, 0].Value = item2.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 2].Text = item2.ISINCode;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 3].Text = item2.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 4].Value = item2.NumSharesUnits;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 5].Value = item2.SalePricePerShareUnit;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 6].Value = item2.TotSaleValue;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 7].Value = item2.CostAcqWithoutIndx;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 8].Value = item2.AcquisitionCost;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 9].Value = item2.LTCGBeforelowerB1B2;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 10].Value = item2.FairMktValuePerShareunit;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 11].Value = item2.TotFairMktValueCapAst;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 12].Value = item2.ExpExclCnctTransfer;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 13].Value = item2.TotalDeductions;
                        sprCG115AD_Sheet1.Cells[NoOfRows, 14].Value = item2.Balance;
                        checked
                        {
                            ++NoOfRows;
                        }
                    }
                }

                this.sprCG115AD_Change(null, null);
            }
        }

        /// <summary>
        /// Imports the schedule  hra 80c80d80e.
        /// </summary>
        /// <param name="objJSon">The obj json.</param>
        private void ImportScheduleHRA_80C_80D_80E(ref ITR2_26MainJson objJSon)
        {
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.Section10_13A))
            {
                sprHRACalculation_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleS.Section10_13A.Placeofwork;
                sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlHRARecv);
                sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlRentPaid);
                sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.DtlsSalUsSec171);
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlRentPaid10Per);
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.Sal40Or50Per);
                sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A);
            }

            int NoOfRows = 0;
            ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson item;
            SheetView obj;
            if (Conversion.Val(this.txtHealthInsPremSlfFam.Text) > 0d)
            {
                foreach (var currentItem in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                {
                    item = currentItem;
                    checked
                    {
                        if (NoOfRows >= this.spr80DHealthIns1a_Sheet1.RowCount - 1)
                        {
                            SheetView obj2 = this.spr80DHealthIns1a_Sheet1;
                            obj = obj2;
                            obj2.RowCount = obj.RowCount + 1;
                        }

                        this.spr80DHealthIns1a_Sheet1.Cells[NoOfRows, 0].Text = item.InsurerName;
                        this.spr80DHealthIns1a_Sheet1.Cells[NoOfRows, 1].Text = item.PolicyNo;
                        this.spr80DHealthIns1a_Sheet1.Cells[NoOfRows, 2].Text = Conversions.ToString(item.HealthInsAmt);
                        ++NoOfRows;
                    }
                }

                checked
                {
                    this.txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
                }
            }

            NoOfRows = 0;
            ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson sch80DInsDtlsJson;
            if (Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
            {
                foreach (var currentItem in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                {
                    sch80DInsDtlsJson = currentItem;
                    checked
                    {
                        if (NoOfRows >= this.spr80DHealthIns1b_Sheet1.RowCount - 1)
                        {
                            SheetView obj3 = this.spr80DHealthIns1b_Sheet1;
                            obj = obj3;
                            obj3.RowCount = obj.RowCount + 1;
                        }

                        this.spr80DHealthIns1b_Sheet1.Cells[NoOfRows, 0].Text = sch80DInsDtlsJson.InsurerName;
                        this.spr80DHealthIns1b_Sheet1.Cells[NoOfRows, 1].Text = sch80DInsDtlsJson.PolicyNo;
                        this.spr80DHealthIns1b_Sheet1.Cells[NoOfRows, 2].Text = Conversions.ToString(sch80DInsDtlsJson.HealthInsAmt);
                        ++NoOfRows;
                    }
                }

                checked
                {
                    this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
                }
            }

            NoOfRows = 0;
            ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson sch80DInsDtlsJson2;
            if (Conversion.Val(this.txtHlthInsPremParents.Text) > 0d)
            {
                foreach (var currentItem in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                {
                    sch80DInsDtlsJson2 = currentItem;
                    checked
                    {
                        if (NoOfRows >= this.spr80DHealthIns2a_Sheet1.RowCount - 1)
                        {
                            SheetView obj4 = this.spr80DHealthIns2a_Sheet1;
                            obj = obj4;
                            obj4.RowCount = obj.RowCount + 1;
                        }

                        this.spr80DHealthIns2a_Sheet1.Cells[NoOfRows, 0].Text = sch80DInsDtlsJson2.InsurerName;
                        this.spr80DHealthIns2a_Sheet1.Cells[NoOfRows, 1].Text = sch80DInsDtlsJson2.PolicyNo;
                        this.spr80DHealthIns2a_Sheet1.Cells[NoOfRows, 2].Text = Conversions.ToString(sch80DInsDtlsJson2.HealthInsAmt);
                        ++NoOfRows;
                    }
                }

                checked
                {
                    this.txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
                }
            }

            NoOfRows = 0;
            checked
            {
                ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson sch80DInsDtlsJson3;
                if (Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    foreach (var currentItem in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                    {
                        sch80DInsDtlsJson3 = currentItem;
                        if (NoOfRows >= this.spr80DHealthIns2b_Sheet1.RowCount - 1)
                        {
                            SheetView obj5 = this.spr80DHealthIns2b_Sheet1;
                            obj = obj5;
                            obj5.RowCount = obj.RowCount + 1;
                        }

                        this.spr80DHealthIns2b_Sheet1.Cells[NoOfRows, 0].Text = sch80DInsDtlsJson3.InsurerName;
                        this.spr80DHealthIns2b_Sheet1.Cells[NoOfRows, 1].Text = sch80DInsDtlsJson3.PolicyNo;
                        this.spr80DHealthIns2b_Sheet1.Cells[NoOfRows, 2].Text = Conversions.ToString(sch80DInsDtlsJson3.HealthInsAmt);
                        ++NoOfRows;
                    }

                    this.txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
                }

                NoOfRows = 0;
                ITR2_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson item2;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80E))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls))
                    {
                        foreach (var currentItem in objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls)
                        {
                            item2 = currentItem;
                            if (NoOfRows >= this.sprInt80E_Sheet1.RowCount - 1)
                            {
                                SheetView obj6 = this.sprInt80E_Sheet1;
                                obj = obj6;
                                obj6.RowCount = obj.RowCount + 1;
                            }

                            this.sprInt80E_Sheet1.Cells[NoOfRows, 0].Value = item2.LoanTknFrom;
                            this.sprInt80E_Sheet1.Cells[NoOfRows, 1].Text = item2.BankOrInstnName;
                            this.sprInt80E_Sheet1.Cells[NoOfRows, 2].Text = item2.LoanAccNoOfBankOrInstnRefNo;
                            if (Information.IsDate(item2.DateofLoan))
                            {
                                this.sprInt80E_Sheet1.Cells[NoOfRows, 3].Text = Strings.Format(Conversions.ToDate(item2.DateofLoan), "dd/MM/yyyy");
                            }

                            this.sprInt80E_Sheet1.Cells[NoOfRows, 4].Text = Conversions.ToString(item2.TotalLoanAmt);
                            this.sprInt80E_Sheet1.Cells[NoOfRows, 5].Text = Conversions.ToString(item2.LoanOutstndngAmt);
                            this.sprInt80E_Sheet1.Cells[NoOfRows, 6].Text = Conversions.ToString(item2.Interest80E);
                            ++NoOfRows;
                        }

                        this.sprInt80E_Change(null, null);
                    }
                }

                NoOfRows = 0;
                ITR2_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson item3;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EE))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls))
                    {
                        foreach (var currentItem in objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls)
                        {
                            item3 = currentItem;
                            if (NoOfRows >= this.sprInt80EE_Sheet1.RowCount - 1)
                            {
                                SheetView obj7 = this.sprInt80EE_Sheet1;
                                obj = obj7;
                                obj7.RowCount = obj.RowCount + 1;
                            }

                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 0].Value = item3.LoanTknFrom;
                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 1].Text = item3.BankOrInstnName;
                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 2].Text = item3.LoanAccNoOfBankOrInstnRefNo;
                            if (Information.IsDate(item3.DateofLoan))
                            {
                                this.sprInt80EE_Sheet1.Cells[NoOfRows, 3].Text = Strings.Format(Conversions.ToDate(item3.DateofLoan), "dd/MM/yyyy");
                            }

                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 4].Text = Conversions.ToString(item3.TotalLoanAmt);
                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 5].Text = Conversions.ToString(item3.LoanOutstndngAmt);
                            this.sprInt80EE_Sheet1.Cells[NoOfRows, 6].Text = Conversions.ToString(item3.Interest80EE);
                            ++NoOfRows;
                        }

                        this.sprInt80EE_Change(null, null);
                    }
                }

                NoOfRows = 0;
                ITR2_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson item4;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEA))
                {
                    this.txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.Schedule80EEA.PropStmpDtyVal));
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls))
                    {
                        foreach (var currentItem in objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls)
                        {
                            item4 = currentItem;
                            if (NoOfRows >= this.sprInt80EEA_Sheet1.RowCount - 1)
                            {
                                SheetView obj8 = this.sprInt80EEA_Sheet1;
                                obj = obj8;
                                obj8.RowCount = obj.RowCount + 1;
                            }

                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 0].Value = item4.LoanTknFrom;
                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 1].Text = item4.BankOrInstnName;
                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 2].Text = item4.LoanAccNoOfBankOrInstnRefNo;
                            if (Information.IsDate(item4.DateofLoan))
                            {
                                this.sprInt80EEA_Sheet1.Cells[NoOfRows, 3].Text = Strings.Format(Conversions.ToDate(item4.DateofLoan), "dd/MM/yyyy");
                            }

                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 4].Text = Conversions.ToString(item4.TotalLoanAmt);
                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 5].Text = Conversions.ToString(item4.LoanOutstndngAmt);
                            this.sprInt80EEA_Sheet1.Cells[NoOfRows, 6].Text = Conversions.ToString(item4.Interest80EEA);
                            ++NoOfRows;
                        }

                        this.sprInt80EEA_Change(null, null);
                    }
                }

                NoOfRows = 0;
                ITR2_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson item5;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEB))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls))
                    {
                        foreach (var currentItem in objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls)
                        {
                            item5 = currentItem;
                            if (NoOfRows >= this.sprInt80EEB_Sheet1.RowCount - 1)
                            {
                                SheetView obj9 = this.sprInt80EEB_Sheet1;
                                obj = obj9;
                                obj9.RowCount = obj.RowCount + 1;
                            }

                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 0].Value = item5.LoanTknFrom;
                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 1].Text = item5.BankOrInstnName;
                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 2].Text = item5.LoanAccNoOfBankOrInstnRefNo;
                            if (Information.IsDate(item5.DateofLoan))
                            {
                                this.sprInt80EEB_Sheet1.Cells[NoOfRows, 3].Text = Strings.Format(Conversions.ToDate(item5.DateofLoan), "dd/MM/yyyy");
                            }

                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 4].Text = Conversions.ToString(item5.TotalLoanAmt);
                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 5].Text = Conversions.ToString(item5.LoanOutstndngAmt);
                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 6].Text = Conversions.ToString(item5.Interest80EEB);
                            this.sprInt80EEB_Sheet1.Cells[NoOfRows, 7].Text = item5.VehicleRegNo;
                            ++NoOfRows;
                        }

                        this.sprInt80EEB_Change(null, null);
                    }
                }

                NoOfRows = 0;
                ITR2_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson item6;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80C))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls))
                    {
                        foreach (var currentItem in objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls)
                        {
                            item6 = currentItem;
                            if (NoOfRows >= this.spr80CDetails_Sheet1.RowCount - 1)
                            {
                                SheetView obj10 = this.spr80CDetails_Sheet1;
                                obj = obj10;
                                obj10.RowCount = obj.RowCount + 1;
                            }

                            this.spr80CDetails_Sheet1.Cells[NoOfRows, 0].Text = Conversions.ToString(item6.Amount);
                            this.spr80CDetails_Sheet1.Cells[NoOfRows, 1].Text = item6.IdentificationNo;
                            ++NoOfRows;
                        }

                        this.spr80CDetails_Change(null, null);
                    }
                }
            }
        }

        /// <summary>
        /// Imports the schedule  v d a.
        /// </summary>
        /// <param name="objJSon">The obj json.</param>
        private void ImportScheduleVDA(ref ITR2_26MainJson objJSon)
        {
            short NoOfRows = 0;
            ITR2_26MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson item;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls))
                {
                    foreach (var currentItem in objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls)
                    {
                        item = currentItem;
                        if (NoOfRows >= this.sprVDA_Sheet1.RowCount)
                        {
                            SheetView obj = this.sprVDA_Sheet1;
                            SheetView obj2 = obj;
                            checked
                            {
                                obj.RowCount = obj2.RowCount + 1;
                            }
                        }

                        if (Information.IsDate(item.DateofAcquisition))
                        {
                            this.sprVDA_Sheet1.Cells[NoOfRows, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                        }

                        if (Information.IsDate(item.DateofTransfer))
                        {
                            this.sprVDA_Sheet1.Cells[NoOfRows, 1].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                        }

                        if (Operators.CompareString(item.HeadUndIncTaxed, "CG", TextCompare: false) == 0)
                        {
                            this.sprVDA_Sheet1.Cells[NoOfRows, 2].Text = "CG:Capital Gain";
                        }

                        this.sprVDA_Sheet1.Cells[NoOfRows, 3].Value = item.AcquisitionCost;
                        this.sprVDA_Sheet1.Cells[NoOfRows, 4].Value = item.ConsidReceived;
                        this.sprVDA_Sheet1.Cells[NoOfRows, 5].Value = item.IncomeFromVDA;
                        checked
                        {
                            ++NoOfRows;
                        }
                    }

                    checked
                    {
                        this.txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleVDA.TotIncCapGain);
                    }
                }
            }

            this.sprVDA_Change(null, null);
        }
    }
}
