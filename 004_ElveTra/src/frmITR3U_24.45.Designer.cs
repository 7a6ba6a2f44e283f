using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleVIA(ref global::BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleVIA))
            {
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;
                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80C);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCC);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCD1B);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80D);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DD);
                    var argsheetView = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DD", (short)i, ref argsheetView);
                    sprDeduction_Sheet1 = argsheetView;
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DDB);
                    var argsheetView1 = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DDB", (short)i, ref argsheetView1);
                    sprDeduction_Sheet1 = argsheetView1;
                    sprDeduction_Sheet1.Cells[i, 3].Value = TPITRMod1.get80DDBUserTypeText(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80E);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EE);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GG);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80QQB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80QQB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80RRB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80RRB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80U);
                    var argsheetView2 = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80U", (short)i, ref argsheetView2);
                    sprDeduction_Sheet1 = argsheetView2;
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTA);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTB);
                    i += 1;
                }

                if (Conversion.Val((object)ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH);
                    i += 1;
                }
            }

            sprDeduction_Change(null, null);
            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleVIA))
            {
                txtTotalDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions);
                txtPartBDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotPartBchapterVIA);
            }
        }

        private void ImportITR4ScheduleUD(ref global::BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleUD))
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR3.ITR3ScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Value = ITR3.ITR3ScheduleUD.CurBalCFNY;
                sprSchUD_Sheet1.Cells[0, 7].Value = ITR3.ITR3ScheduleUD.CurAllowBalCFNY;
                i = 1;
                if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleUD.ScheduleUD))
                {
                    foreach (var row in ITR3.ITR3ScheduleUD.ScheduleUD)
                    {
                        if (i >= checked(sprSchUD_Sheet1.RowCount - 1))
                        {
                            sprSchUD_Sheet1.RowCount = checked(sprSchUD_Sheet1.RowCount + 1);
                        }

                        sprSchUD_Sheet1.Cells[i, 0].Text = row.AssYr;
                        sprSchUD_Sheet1.Cells[i, 1].Value = row.AmtBFUD;
                        sprSchUD_Sheet1.Cells[i, 2].Value = row.AdjustAccTax115BACAmt;
                        sprSchUD_Sheet1.Cells[i, 3].Value = row.AmtDeprSOCY;
                        sprSchUD_Sheet1.Cells[i, 4].Value = row.BalCFNY;
                        sprSchUD_Sheet1.Cells[i, 5].Value = row.AmtBFUAllow;
                        sprSchUD_Sheet1.Cells[i, 6].Value = row.AmtAllowSOCY;
                        sprSchUD_Sheet1.Cells[i, 7].Value = row.AllowBalCFNY;
                        i += 1;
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
