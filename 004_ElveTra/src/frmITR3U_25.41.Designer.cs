using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {

        private int i;

        private void ImportScheduleVIA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // ScheduleVIA
            if (!(ITR3.ScheduleVIA is null))
            {
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;

                // 80C
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80C);
                    i = checked(i + 1);
                }

                // 80CCC
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum;
                    i = checked(i + 1);
                }

                // 80CCDEmployeeOrSE
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum;
                    i = checked(i + 1);
                }

                // 80CCD1B
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum;
                    i = checked(i + 1);
                }

                // 80CCDEmployer
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer);
                    i = checked(i + 1);
                }

                // 80D
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80D);
                    i = checked(i + 1);
                }

                // 80DD
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DD);
                    var sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DD", (short)i, ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    i = checked(i + 1);
                }

                // 80DDB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DDB);
                    var sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DDB", (short)i, ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    sprDeduction_Sheet1.Cells[i, 3].Value = TPITRMod1.get80DDBUserTypeText(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType);
                    sprDeduction_Sheet1.Cells[i, 4].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                    i = checked(i + 1);
                }

                // 80E
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80E);
                    i = checked(i + 1);
                }

                // 80EE
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EE);
                    i = checked(i + 1);
                }

                // 80EEA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEA);
                    i = checked(i + 1);
                }

                // 80EEB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEB);
                    i = checked(i + 1);
                }

                // 80G
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = checked(i + 1);
                }

                // 80GG
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GG);
                    i = checked(i + 1);
                }

                // 80GGA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }

                // 80GGC
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }

                // 80IA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }

                // 80IAB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }

                // 80IB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }

                // 80IBA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }

                // 80IC
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }

                // 80JJA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }

                // 80JJAA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }

                // 80QQB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80QQB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum;
                    i = checked(i + 1);
                }

                // 80RRB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80RRB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum;
                    i = checked(i + 1);
                }

                // 80U
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80U);
                    var sheet = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80U", (short)i, ref sheet);
                    sprDeduction_Sheet1 = sheet;
                    i = checked(i + 1);
                }

                // 80TTA
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTA);
                    i = checked(i + 1);
                }

                // 80TTB
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTB);
                    i = checked(i + 1);
                }

                // 80CCH
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH);
                    i = checked(i + 1);
                }
            }

            sprDeduction_Change(null, null);

            if (!(ITR3.ScheduleVIA is null))
            {
                txtTotalDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions);
                txtPartBDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotPartBchapterVIA);
            }
        }

        private void ImportITR4ScheduleUD(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // ITR4ScheduleUD
            if (!(ITR3.ITR3ScheduleUD is null))
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR3.ITR3ScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Value = ITR3.ITR3ScheduleUD.CurBalCFNY;
                sprSchUD_Sheet1.Cells[0, 7].Value = ITR3.ITR3ScheduleUD.CurAllowBalCFNY;
                i = 1;

                if (!(ITR3.ITR3ScheduleUD.ScheduleUD is null))
                {
                    foreach (var ScheduleUDRow in ITR3.ITR3ScheduleUD.ScheduleUD)
                    {
                        if (i >= checked(sprSchUD_Sheet1.RowCount - 1))
                        {
                            sprSchUD_Sheet1.RowCount += 1;
                        }

                        sprSchUD_Sheet1.Cells[i, 0].Text = ScheduleUDRow.AssYr;
                        sprSchUD_Sheet1.Cells[i, 1].Value = ScheduleUDRow.AmtBFUD;
                        sprSchUD_Sheet1.Cells[i, 2].Value = ScheduleUDRow.AdjustAccTax115BACAmt;
                        sprSchUD_Sheet1.Cells[i, 3].Value = ScheduleUDRow.AmtDeprSOCY;
                        sprSchUD_Sheet1.Cells[i, 4].Value = ScheduleUDRow.BalCFNY;
                        sprSchUD_Sheet1.Cells[i, 5].Value = ScheduleUDRow.AmtBFUAllow;
                        sprSchUD_Sheet1.Cells[i, 6].Value = ScheduleUDRow.AmtAllowSOCY;
                        sprSchUD_Sheet1.Cells[i, 7].Value = ScheduleUDRow.AllowBalCFNY;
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
