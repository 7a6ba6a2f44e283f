using System.Windows.Forms;

using FarPoint.Win.Spread;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        private int i;

        private void ImportSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule80GGC))
            {
                {
                    i = 0;
                    if (!Information.IsNothing(ITR6.Schedule80GGC.Schedule80GGCDetails))
                    {
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon ggcEntry in ITR6.Schedule80GGC.Schedule80GGCDetails)
                        {
                            BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon SchEntry = ggcEntry;
                            if (i >= spr80GGC_Sheet1.RowCount - 1)
                                spr80GGC_Sheet1.RowCount += 1;
                            if (Information.IsDate(SchEntry.DonationDate))
                                spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(SchEntry.DonationDate), "dd/MM/yyyy");
                            spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(SchEntry.DonationAmtCash));
                            spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(SchEntry.DonationAmtOtherMode));
                            spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(SchEntry.DonationAmt));
                            spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(SchEntry.EligibleDonationAmt));
                            spr80GGC_Sheet1.Cells[i, 5].Text = SchEntry.TransactionRefNum;
                            spr80GGC_Sheet1.Cells[i, 6].Text = SchEntry.IFSCCode;
                            i = checked(i + 1);
                        }
                    }
                    txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtCash80GGC));
                    txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                    txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationsUs80GGC));
                    txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC));
                }
            }

            spr80GGC_Change(null, null);
            // 80IAC
            if (!Information.IsNothing(ITR6.Schedule80IAC))
            {
                {
                    i = 0;
                    {
                        if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                            sprSch80IAC_Sheet1.RowCount += 1;
                        if (Information.IsDate(ITR6.Schedule80IAC.DateIncrpStrup))
                            sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR6.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                        sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR6.Schedule80IAC.NatureOfBusiness;
                        sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR6.Schedule80IAC.InterMnstBoardCertNum;
                        sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR6.Schedule80IAC.FstAYDeduction;
                        sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80IAC.AmtDedCurAY));
                        i = checked(i + 1);
                    }
                }
            }

            // 80LA
            if (!Information.IsNothing(ITR6.Schedule80LA))
            {
                {
                    i = 0;
                    if (!Information.IsNothing(ITR6.Schedule80LA.Schedule80LADtls))
                    {
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon a80lsSub in ITR6.Schedule80LA.Schedule80LADtls)
                        {
                            BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon a80lsEntry = a80lsSub;
                            if (i >= sprsch80LA_Sheet1.RowCount - 1)
                                sprsch80LA_Sheet1.RowCount += 1;
                            sprsch80LA_Sheet1.Cells[i, 0].Text = a80lsEntry.SubSecDedClmd;
                            sprsch80LA_Sheet1.Cells[i, 1].Value = a80lsEntry.EntityType;
                            sprsch80LA_Sheet1.Cells[i, 2].Value = a80lsEntry.IncmTypeUnt;
                            sprsch80LA_Sheet1.Cells[i, 3].Text = a80lsEntry.RegGNTAuth;
                            if (Information.IsDate(a80lsEntry.RegDate))
                                sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(a80lsEntry.RegDate), "dd/MM/yyyy");
                            sprsch80LA_Sheet1.Cells[i, 5].Text = a80lsEntry.RegNumber;
                            sprsch80LA_Sheet1.Cells[i, 6].Text = a80lsEntry.FstAYDeduction;
                            sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(a80lsEntry.AmtDedCurAY));
                            i = checked(i + 1);
                        }
                    }

                    txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80LA.Total));
                }
            }

            sprsch80LA_Change(null, null);
        }
    }
}
