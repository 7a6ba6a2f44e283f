using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private int i;

        private void ImportScheduleVIA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            SheetView sheet;

            if (!Information.IsNothing(ITR3.ScheduleVIA))
            {
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80C);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCC);
                    i = checked(i + 1);
                }

                {
                    short grp_count = 0;
                    if (!Information.IsNothing(ITR3.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC))
                    {
                        foreach (var Grp_80CCC in ITR3.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC)
                        {
                            if (ITR3.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC.Count >= checked(spr80cccPensionfund_Sheet1.RowCount - 1))
                                spr80cccPensionfund_Sheet1.RowCount = checked(spr80cccPensionfund_Sheet1.RowCount + 1);

                            spr80cccPensionfund_Sheet1.Cells[grp_count, 0].Text = Grp_80CCC.TypeofIdentifier;
                            spr80cccPensionfund_Sheet1.Cells[grp_count, 1].Text = Grp_80CCC.NameofIdentifier;
                            spr80cccPensionfund_Sheet1.Cells[grp_count, 2].Text = Conversions.ToString(Grp_80CCC.Amount);
                            grp_count = checked((short)(grp_count + 1));
                        }
                    }
                }

                spr80cccPensionfund_Change(null, null);

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    i = checked(i + 1);
                }

                {
                    short grp_count = 0;

                    if (!Information.IsNothing(ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls))
                    {
                        foreach (var Grp_PRANNo in ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls)
                        {
                            if (!Information.IsNothing(Grp_PRANNo.PRANNum))
                            {
                                sprPRANNo_Sheet1.Cells[grp_count, 0].Text = Grp_PRANNo.PRANNum;
                                grp_count = checked((short)(grp_count + 1));
                            }
                        }
                    }
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCD1B);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80D);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DD);
                    sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DD", checked((short)i), ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DDB);
                    sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DDB", checked((short)i), ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    sprDeduction_Sheet1.Cells[i, 3].Value = TPITRMod1.get80DDBUserTypeText(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType);
                    sprDeduction_Sheet1.Cells[i, 4].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80E);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EE);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GG);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80QQB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum;
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80RRB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum;
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80U);
                    sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80U", checked((short)i), ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH);
                    i = checked(i + 1);
                }
            }

            sprDeduction_Change(null, null);

            if (!Information.IsNothing(ITR3.ScheduleVIA))
            {
                txtTotalDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions);
                txtPartBDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotPartBchapterVIA);
            }
        }

        private void ImportITR4ScheduleUD(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.ITR3ScheduleUD))
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR3.ITR3ScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Value = ITR3.ITR3ScheduleUD.CurBalCFNY;
                sprSchUD_Sheet1.Cells[0, 7].Value = ITR3.ITR3ScheduleUD.CurAllowBalCFNY;

                i = 1;
                if (!Information.IsNothing(ITR3.ITR3ScheduleUD.ScheduleUD))
                {
                    foreach (var ScheduleUD in ITR3.ITR3ScheduleUD.ScheduleUD)
                    {
                        if (i >= checked(sprSchUD_Sheet1.RowCount - 1))
                            sprSchUD_Sheet1.RowCount = checked(sprSchUD_Sheet1.RowCount + 1);

                        sprSchUD_Sheet1.Cells[i, 0].Text = ScheduleUD.AssYr;
                        sprSchUD_Sheet1.Cells[i, 1].Value = ScheduleUD.AmtBFUD;
                        sprSchUD_Sheet1.Cells[i, 2].Value = ScheduleUD.AdjustAccTax115BACAmt;
                        sprSchUD_Sheet1.Cells[i, 3].Value = ScheduleUD.AmtDeprSOCY;
                        sprSchUD_Sheet1.Cells[i, 4].Value = ScheduleUD.BalCFNY;
                        sprSchUD_Sheet1.Cells[i, 5].Value = ScheduleUD.AmtBFUAllow;
                        sprSchUD_Sheet1.Cells[i, 6].Value = ScheduleUD.AmtAllowSOCY;
                        sprSchUD_Sheet1.Cells[i, 7].Value = ScheduleUD.AllowBalCFNY;
                        i = checked(i + 1);
                    }
                }

                txtUD1.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUDepritAmt);
                TotAdjustAccTax115BACAmt.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotAdjustAccTax115BACAmt);
                txtUD2.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrdepritSetoffInc);
                txtUD3.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotDepritBalCFNY);
                txtUD4.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUAllowAmt);
                txtUD5.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrAllowSetoffInc);
                txtUD6.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotalBalCFNY);
            }
        }
    }
}
