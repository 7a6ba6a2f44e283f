using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        #region Import Export Utility

        public void GenerateScheduleVDA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {

            ITR6.ScheduleVDA = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleVDAJson();
            ITR6.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                short lastRow = (short)(sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= lastRow; i = (short)(i + 1))
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
                    scheduleVDADtls.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    scheduleVDADtls.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");

                    var headText = sprVDA_Sheet1.Cells[i, 2].Text;
                    if (Operators.CompareString(headText, "BI : Business Income", false) == 0)
                    {
                        scheduleVDADtls.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(headText, "CG : Capital Gain", false) == 0)
                    {
                        scheduleVDADtls.HeadUndIncTaxed = "CG";
                    }

                    scheduleVDADtls.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value)));
                    scheduleVDADtls.ConsidReceived = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value)));
                    scheduleVDADtls.IncomeFromVDA = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)));

                    ITR6.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtls);

                }
                ITR6.ScheduleVDA.TotIncBusiness = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR6.ScheduleVDA.TotIncCapGain = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDACG.Text)));


            }

        }

        private void ImportScheduleVDA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short RCnt = 0;
            if (!Information.IsNothing(ITR6.ScheduleVDA) && !Information.IsNothing(ITR6.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (var ScheduleVDA in ITR6.ScheduleVDA.ScheduleVDADtls)
                {
                    if (RCnt >= sprVDA_Sheet1.RowCount)
                    {
                        sprVDA_Sheet1.RowCount += 1;
                    }


                    if (Information.IsDate(ScheduleVDA.DateofAcquisition))
                    {
                        sprVDA_Sheet1.Cells[RCnt, 0].Text = Strings.Format(Conversions.ToDate(ScheduleVDA.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(ScheduleVDA.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[RCnt, 1].Text = Strings.Format(Conversions.ToDate(ScheduleVDA.DateofTransfer), "dd/MM/yyyy");
                    }
                    if (Operators.CompareString(ScheduleVDA.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[RCnt, 2].Text = "BI : Business Income";
                    }
                    else if (Operators.CompareString(ScheduleVDA.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[RCnt, 2].Text = "CG : Capital Gain";
                    }
                    sprVDA_Sheet1.Cells[RCnt, 3].Value = ScheduleVDA.AcquisitionCost;
                    sprVDA_Sheet1.Cells[RCnt, 4].Value = ScheduleVDA.ConsidReceived;
                    sprVDA_Sheet1.Cells[RCnt, 5].Value = ScheduleVDA.IncomeFromVDA;
                    RCnt = checked((short)(RCnt + 1));
                }

                txtTotalVDABP.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncCapGain);
            }
            this.sprVDA_Change(null, null);

        }
        #endregion
    }
}
