using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_26 : System.Windows.Forms.Form
{
	private void ImportScheduleVIA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
	{
		if (ITR5.ScheduleVIA != null)
		{
			sprDeduction_Sheet1.RowCount = 30;
			i = 0;
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80G);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGC);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAB);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IAC";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAC);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IB);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IBA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IC);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80LA";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "LA_1A";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
				i = checked(i + 1);
			}
			if (Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P) > 0)
			{
				sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
				sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P);
				sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80P);
				i = checked(i + 1);
			}
		}
		sprDeduction_Change(null, null);
	}

	private void ImportScheduleAMT_AMTC(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
	{
		List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleAMTJson.AdjustmentSec115JCJson>.Enumerator enumerator = default;
		if (ITR5.ScheduleAMT != null)
		{
			txtTotalIncItem13.Text = Conversions.ToString(ITR5.ScheduleAMT.TotalIncItem13);
			if (ITR5.ScheduleAMT.AdjustmentSec115JC != null)
			{
				try
				{
					enumerator = ITR5.ScheduleAMT.AdjustmentSec115JC.GetEnumerator();
					while (enumerator.MoveNext())
					{
						BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleAMTJson.AdjustmentSec115JCJson current = enumerator.Current;
						txtDeductClaimSec6A.Text = Conversions.ToString(Conversion.Val(current.DeductClaimSec6A));
						txtDeductClaimSec10AA.Text = Conversions.ToString(Conversion.Val(current.DeductClaimSec10AA));
						txtDeductClaimSec35AD.Text = Conversions.ToString(Conversion.Val(current.DeductClaimSec35AD));
						txtAMTTotal.Text = Conversions.ToString(Conversion.Val(current.Total));
					}
				}
				finally
				{
					enumerator.Dispose();
				}
			}
			txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JC));
			txtAdjustedUnderSec115JCa.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCIFSC));
			txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCOther));
			txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.TaxPayableUnderSec115JC));
		}
		checked
		{
			if (ITR5.ScheduleAMTC != null)
			{
				sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.TaxSection115JC));
				sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.TaxOthProvisions));
				sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.AmtTaxCreditAvailable));
				short num = 7;
				if (ITR5.ScheduleAMTC.ScheduleAMTCDtls != null)
				{
					List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleAMTCJson.ScheduleAMTCDtlsJson>.Enumerator dtlsEnumerator = default;
					try
					{
						dtlsEnumerator = ITR5.ScheduleAMTC.ScheduleAMTCDtls.GetEnumerator();
						while (dtlsEnumerator.MoveNext())
						{
							BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleAMTCJson.ScheduleAMTCDtlsJson current = dtlsEnumerator.Current;
							sprSchAMTC_Sheet1.Cells[num, 0].Text = current.AssYr;
							sprSchAMTC_Sheet1.Cells[num, 1].Text = Conversions.ToString(current.AmtCreditFwd);
							sprSchAMTC_Sheet1.Cells[num, 2].Text = Conversions.ToString(current.AmtCreditSetOfEy);
							sprSchAMTC_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.AmtCreditUtilized);
							sprSchAMTC_Sheet1.Cells[num, 5].Text = Conversions.ToString(current.BalAmtCreditCarryFwd);
							num = (short)(num + 1);
						}
					}
					finally
					{
						dtlsEnumerator.Dispose();
					}
				}
				sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrAmtCreditFwd);
				sprSchAMTC_Sheet1.Cells[21, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditBalBF);
				sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditCarryFwd);
				sprSchAMTC_Sheet1.Cells[22, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAMTGross);
				sprSchAMTC_Sheet1.Cells[22, 2].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotSetOffEys);
				sprSchAMTC_Sheet1.Cells[22, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalBF);
				sprSchAMTC_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAmtCreditUtilisedCY);
				sprSchAMTC_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalAMTCreditCF);
				sprSchAMTC_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TaxSection115JD);
				sprSchAMTC_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.AmtLiabilityAvailable);
			}
		}
	}
}
