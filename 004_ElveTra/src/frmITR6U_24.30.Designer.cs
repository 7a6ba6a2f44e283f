using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        public void GenerateScheduleVDA(
          ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.ScheduleVDA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleVDAJson();
            ITR6.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
            if (this.sprVDA_Sheet1.NonEmptyRowCount <= 0)
                return;
            checked
            {
                int num = (int)(short)(this.sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (short index = 0; index <= (short)num; ++index)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson vdaDtlsJson = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
                    vdaDtlsJson.DateofAcquisition = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)index, 0].Text).ToString("yyyy-MM-dd");
                    vdaDtlsJson.DateofTransfer = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)index, 1].Text).ToString("yyyy-MM-dd");
                    if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)index, 2].Text, "BI : Business Income", false) == 0)
                        vdaDtlsJson.HeadUndIncTaxed = "BI";
                    else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)index, 2].Text, "CG : Capital Gain", false) == 0)
                        vdaDtlsJson.HeadUndIncTaxed = "CG";
                    vdaDtlsJson.AcquisitionCost = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)index, 3].Value)));
                    vdaDtlsJson.ConsidReceived = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)index, 4].Value)));
                    vdaDtlsJson.IncomeFromVDA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)index, 5].Value)));
                    ITR6.ScheduleVDA.ScheduleVDADtls.Add(vdaDtlsJson);
                }
                ITR6.ScheduleVDA.TotIncBusiness = (long)Math.Round(Conversion.Val(this.txtTotalVDABP.Text));
                ITR6.ScheduleVDA.TotIncCapGain = (long)Math.Round(Conversion.Val(this.txtTotalVDACG.Text));
            }
        }

        private void ImportScheduleVDA(
          ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short num = 0;
            if (!Information.IsNothing(ITR6.ScheduleVDA) && !Information.IsNothing(ITR6.ScheduleVDA.ScheduleVDADtls))
            {
                checked
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVdaDtls in ITR6.ScheduleVDA.ScheduleVDADtls)
                    {
                        if ((int)num >= this.sprVDA_Sheet1.RowCount)
                            ++this.sprVDA_Sheet1.RowCount;
                        if (Information.IsDate(scheduleVdaDtls.DateofAcquisition))
                            this.sprVDA_Sheet1.Cells[(int)num, 0].Text = Strings.Format((object)Conversions.ToDate(scheduleVdaDtls.DateofAcquisition), "dd/MM/yyyy");
                        if (Information.IsDate(scheduleVdaDtls.DateofTransfer))
                            this.sprVDA_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(scheduleVdaDtls.DateofTransfer), "dd/MM/yyyy");
                        if (Operators.CompareString(scheduleVdaDtls.HeadUndIncTaxed, "BI", false) == 0)
                            this.sprVDA_Sheet1.Cells[(int)num, 2].Text = "BI : Business Income";
                        else if (Operators.CompareString(scheduleVdaDtls.HeadUndIncTaxed, "CG", false) == 0)
                            this.sprVDA_Sheet1.Cells[(int)num, 2].Text = "CG : Capital Gain";
                        this.sprVDA_Sheet1.Cells[(int)num, 3].Value = (object)scheduleVdaDtls.AcquisitionCost;
                        this.sprVDA_Sheet1.Cells[(int)num, 4].Value = (object)scheduleVdaDtls.ConsidReceived;
                        this.sprVDA_Sheet1.Cells[(int)num, 5].Value = (object)scheduleVdaDtls.IncomeFromVDA;
                        ++num;
                    }
                    this.txtTotalVDABP.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncBusiness);
                    this.txtTotalVDACG.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncCapGain);
                }
            }
            this.sprVDA_Change((object)null, null);
        }
    }
}
