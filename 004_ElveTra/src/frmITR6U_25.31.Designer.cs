using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
	{

        private void ImportSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if ((ITR6.Schedule80GGC != null))
            {
                i = 0;
                if ((ITR6.Schedule80GGC.Schedule80GGCDetails != null))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon object80GGC in ITR6.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            spr80GGC_Sheet1.RowCount += 1;
                        }
                        if (Information.IsDate(object80GGC.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(object80GGC.DonationDate), "dd/MM/yyyy");
                        }
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(object80GGC.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(object80GGC.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(object80GGC.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(object80GGC.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = object80GGC.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = object80GGC.IFSCCode;
                        i = i + 1;
                    }
                }
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }
            spr80GGC_Change(null, null);

            if ((ITR6.Schedule80IAC != null))
            {
                i = 0;
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                {
                    sprSch80IAC_Sheet1.RowCount += 1;
                }
                if (Information.IsDate(ITR6.Schedule80IAC.DateIncrpStrup))
                {
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR6.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                }
                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR6.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR6.Schedule80IAC.InterMnstBoardCertNum;
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR6.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80IAC.AmtDedCurAY));
                i = i + 1;
            }

            if ((ITR6.Schedule80LA != null))
            {
                i = 0;
                if ((ITR6.Schedule80LA.Schedule80LADtls != null))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon object80LA in ITR6.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                        {
                            sprsch80LA_Sheet1.RowCount += 1;
                        }
                        sprsch80LA_Sheet1.Cells[i, 0].Text = object80LA.SubSecDedClmd;
                        sprsch80LA_Sheet1.Cells[i, 1].Value = object80LA.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = object80LA.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = object80LA.RegGNTAuth;
                        if (Information.IsDate(object80LA.RegDate))
                        {
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(object80LA.RegDate), "dd/MM/yyyy");
                        }
                        sprsch80LA_Sheet1.Cells[i, 5].Text = object80LA.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = object80LA.FstAYDeduction;
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(object80LA.AmtDedCurAY));
                        i = i + 1;
                    }
                }
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80LA.Total));
            }
            sprsch80LA_Change(null, null);
        }
    }
}
