/*
 * Code-behind for a tax-return form built from FarPoint spreadsheet grids and text boxes. Cell and
 * text edits recompute derived figures, then pass them on to dependent boxes. For example,
 * sprVDA_Change fills txtTotalVDACG, copies it into txtCGC2, and that box's handler spreads it
 * into the Part B boxes. The Advance handlers grow each grid by one row as the user moves past its
 * end. GenerateScheduleSH is separate: it reads three share-holding grids and copies their rows
 * into the ScheduleSH part of the JSON model. All state passes through the controls themselves, so
 * each handler reads whatever other handlers last wrote.
 */
using System.Windows.Forms;
using System.Drawing;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Strings = Microsoft.VisualBasic.Strings;
using VB = Microsoft.VisualBasic;
using static BriteRex.API21.ITR7U_24MainJson;
using Newtonsoft.Json;


namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// GenerateScheduleSH reads columns 0–3 and 5–9 of this sheet, one DtlsSHEndPreviousYearUC
		/// entry per row.
		/// </summary>
		internal virtual SheetView sprDtlsSHEndPreviousYearUC_Sheet1 { get; set; }
		/// <summary>
		/// GenerateScheduleSH reads columns 0–4 and 6–10 of this sheet, one DtlsEquityShareEndPrvYr
		/// entry per row.
		/// </summary>
		internal virtual SheetView sprDtlsEquityShareEndPrvYr_Sheet1 { get; set; }
		/// <summary>
		/// GenerateScheduleSH reads columns 0–3 and 5–12 of this sheet, one SHDtlsAnyTimePrevYearUC
		/// entry per row.
		/// </summary>
		internal virtual SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1 { get; set; }
		/// <summary>
		/// Each handler compares the Text of this combo case-sensitively against a fixed word; see
		/// txtCGC2_TextChanged and spr115BBI_Change.
		/// </summary>
		internal virtual ComboBox cbo22provisionFlag { get; set; }
		internal virtual SheetView sprSchDA_Sheet1 { get; set; }
		internal virtual SheetView sprSchIA_Sheet1 { get; set; }
		/// <summary>
		/// Running total of column 5 of sprVDA over the rows whose column 2 reads "CG:Capital
		/// Gain"; sprVDA_Change rebuilds it.
		/// </summary>
		internal virtual TextBox txtTotalVDACG { get; set; }
		/// <summary>
		/// Running total of column 5 of sprVDA over the rows whose column 2 reads "BI:Business
		/// Income".
		/// </summary>
		internal virtual TextBox txtTotalVDABP { get; set; }
		/// <summary>
		/// Column 2 holds the category text, columns 3 and 4 the two amounts, and column 5 the
		/// computed, non-negative difference.
		/// </summary>
		internal virtual SheetView sprVDA_Sheet1 { get; set; }
		/// <summary>
		/// txtCGC2_TextChanged sets this box to the VDA capital-gain total.
		/// </summary>
		internal virtual TextBox txtpartB1CGd { get; set; }
		/// <summary>
		/// txtPartB1CGe_TextChanged recomputes this box as txtTotalCapGain plus txtpartB1CGd.
		/// </summary>
		internal virtual TextBox txtPartB1CGe { get; set; }

		/// <summary>
		/// When the Advance event reports forward movement, one blank row is appended so entry can
		/// continue past the last row.
		/// </summary>
		private void sprSchIA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchIA_Sheet1.RowCount = sprSchIA_Sheet1.RowCount + 1;
			}
		}
		/// <summary>
		/// Every cell change recomputes the whole sheet. Column 5 of each row becomes the sum of
		/// columns 1–4, and txtTotIA becomes the sum of those column-5 values.
		/// </summary>
		private void sprSchIA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The total is built by adding to Val of the box's current text, so the box must start
			// empty; Val("") is 0. For rows (10,20,0,5) and (1,1,1,1), column 5 gets 35 and 4, and
			// the box ends at "39".
			txtTotIA.Text = "";
			// Last filled row index. On an empty sheet this is -1, the loop does not run, and
			// txtTotIA stays blank.
			int RowCount = Convert.ToInt32(sprSchIA_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= RowCount; i++)
			{
				// Val reads the leading number of each cell and yields 0 for text that is not
				// numeric, so partial entries do not stop the sum.
				sprSchIA_Sheet1.Cells[(int)i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIA_Sheet1.Cells[(int)i, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIA_Sheet1.Cells[(int)i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIA_Sheet1.Cells[(int)i, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIA_Sheet1.Cells[(int)i, 4].Value));
				txtTotIA.Text = Conversions.ToString(Conversion.Val(txtTotIA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIA_Sheet1.Cells[(int)i, 5].Value)));
			}
		}
		private void sprSchDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchDA_Sheet1.RowCount = sprSchDA_Sheet1.RowCount + 1;
			}
		}
		/// <summary>
		/// Same scheme as sprSchIA_Change, one column wider: column 6 = columns 1 through 5,
		/// totalled into txtTotDA.
		/// </summary>
		private void sprSchDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Cleared so the accumulation below starts from Val("") = 0.
			txtTotDA.Text = "";
			int RowCount = Convert.ToInt32(sprSchDA_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= RowCount; i++)
			{
				sprSchDA_Sheet1.Cells[(int)i, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 5].Value));
				txtTotDA.Text = Conversions.ToString(Conversion.Val(txtTotDA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchDA_Sheet1.Cells[(int)i, 6].Value)));
			}
		}

		private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
			}
		}
		/// <summary>
		/// For each row, the gain is column 4 minus column 3, floored at 0. The gain is added to
		/// the business or capital-gain total according to the exact text in column 2. Rows with
		/// any other text get column 5 filled but count toward neither total.
		/// </summary>
		private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Both totals are rebuilt from scratch on every change, so they are cleared before the
			// loop adds to them.
			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";
			int RowCount = sprVDA_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= RowCount; i++)
			{
				// Example: 1000 in column 3 and 1500 in column 4 give 500; 2000 and 1500 give
				// -500, which the next check turns into 0.
				sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 3].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)) < 0)
				{
					sprVDA_Sheet1.Cells[i, 5].Value = 0;
				}
				// Binary string comparison: the category must match exactly, including case and
				// spacing.
				if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
				{
					txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
				}
				else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
				{
					txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
				}
			}
			// Assigning the text raises txtCGC2's TextChanged event.
			txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
		}

		/// <summary>
		/// Runs when a dropdown in the TCS grid closes. It shades the cells of that row that do not
		/// apply to the choice in column 0. "O - Other PAN" greys columns 1, 5 and 7, and "S -
		/// Self" greys columns 2, 6, 8 and 9. Any other value whitens all seven. The two grey
		/// branches leave the other branch's columns unchanged.
		/// </summary>
		private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
			{
				// RGB 224,224,224 is a light grey.
				sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
			}
			else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
			}
			else
			{
				sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
			}
		}

		/// <summary>
		/// txtCGC3 = txtTotalCG + txtCGC2, for example 1200 + 500 gives "1700".
		/// </summary>
		private void txtTotalCG_TextChanged(object sender, EventArgs e)
		{
			txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
		}
		/// <summary>
		/// Takes its value from txtTotalVDACG rather than from the text just entered, and copies
		/// that figure into the Part B boxes.
		/// </summary>
		private void txtCGC2_TextChanged(object sender, EventArgs e)
		{
			txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			txtpartB1CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			// Non-short-circuit Or: txtPartB2CGd is filled only when either exemption box holds a
			// positive number.
			if ((Conversion.Val(txtExmpIncomeUS1021.Text) > 0) | (Conversion.Val(txtExmptIncomeUS1023C.Text) > 0))
			{
				txtPartB2CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			}
			// With the combo text exactly "Yes", 37iiid takes the VDA total and 37iiie = 37iiic +
			// 37iiid. For example, 200 + 500 gives "700".
			if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
			{
				txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
				txtPartB37iiie.Text = Conversions.ToString((Conversion.Val(txtPartB37iiic.Text) + Conversion.Val(txtPartB37iiid.Text)));
			}
		}

		/// <summary>
		/// Row 5 of columns 1–3 holds the sum of rows 0 and 1 in the same column; rows 2–4 are not
		/// included.
		/// </summary>
		private void SprScheduleR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			SprScheduleR_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[1, 1].Value));
			SprScheduleR_Sheet1.Cells[5, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[0, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[1, 2].Value));
			SprScheduleR_Sheet1.Cells[5, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[0, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[1, 3].Value));
		}
		/// <summary>
		/// Appends a row on forward advance, like the other grids.
		/// </summary>
		private void SprScheduleR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SprScheduleR_Sheet1.RowCount = SprScheduleR_Sheet1.RowCount + 1;
			}
		}
		/// <summary>
		/// Row 6 of column 1 holds the sum of rows 0–5. That figure is shown in
		/// txtIncomeChargeable11B. When the combo text is exactly "yes", it is also copied into two
		/// Part B boxes.
		/// </summary>
		private void spr115BBI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			spr115BBI_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[1, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[2, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[3, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[4, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[5, 1].Value));
			txtIncomeChargeable11B.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
			if (Operators.CompareString(cbo22provisionFlag.Text, "yes", false) == 0)
			{
				txtPartB34i.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
				txtPartB312.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
			}
		}
		/// <summary>
		/// Corpus = voluntary contribution + previous-year aggregate − 11C exemption − the A1Aa
		/// difference, floored at 0. For example, 1000 + 200 − 700 − 100 gives 400, and 1000 + 0 −
		/// 1500 − 0 gives 0.
		/// </summary>
		private void txtVolContribution_TextChanged(object sender, EventArgs e)
		{
			txtCorpusNotExemption.Text = Conversions.ToString((Conversion.Val(txtVolContribution.Text) + Conversion.Val(txtPreYrAggrIncome.Text) - Conversion.Val(txtAmtExemption11C.Text) - Conversion.Val(txtschA_A1AaDifference.Text)));
			if (Conversion.Val(txtCorpusNotExemption.Text) < 0)
			{
				txtCorpusNotExemption.Text = Conversions.ToString(0);
			}
		}
		private void sprAmtAccumulatedDetail_Enter(object sender, EventArgs e)
		{
		}
		private void sprAmtAccumulatedDetail_Leave(object sender, EventArgs e)
		{
		}
		/// <summary>
		/// Sets its own text to txtPartB2CGd + txtT2CG.
		/// </summary>
		private void txtPartB2CGe_TextChanged(object sender, EventArgs e)
		{
			txtPartB2CGe.Text = Conversions.ToString(Conversion.Val(txtPartB2CGd.Text) + Conversion.Val(txtT2CG.Text));
		}
		/// <summary>
		/// Sets its own text to txtTotalCapGain + txtpartB1CGd.
		/// </summary>
		private void txtPartB1CGe_TextChanged(object sender, EventArgs e)
		{
			txtPartB1CGe.Text = Conversions.ToString(Conversion.Val(txtTotalCapGain.Text) + Conversion.Val(txtpartB1CGd.Text));
		}
		/// <summary>
		/// Builds ITR7.ScheduleSH from the three share-holding grids. The model is passed by ref,
		/// and the schedule is written only when at least one grid has rows.
		/// </summary>
		private void GenerateScheduleSH(ref ITR7Json ITR7)
		{
			if (sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount > 0 | sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0 | sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
			{
				// Any ScheduleSH already on the model is replaced. When all three grids are empty,
				// the model's ScheduleSH is left as it was passed in.
				ITR7.ScheduleSH = new ITR7Json.ScheduleSHJson();
				ITR7.ScheduleSH.ShrhldngUnlistedCompany = new ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson();
				int RowCount;

				// Unlike the two lists below, this list is created whenever the schedule is. It
				// can therefore be serialized empty when only the other grids hold rows.
				ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>();
				// -1 when this grid is empty, so the loop adds nothing.
				RowCount = sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= RowCount; i++)
				{
					ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson DtlsSHEndPreviousYearUC = new ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson();
					// Names and PANs come from trimmed cell Text. Codes in columns 1 and 2 come
					// from the cell Value, such as a combo's stored value.
					DtlsSHEndPreviousYearUC.ShareholderName = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text);
					DtlsSHEndPreviousYearUC.ResidentialStatus = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value);
					DtlsSHEndPreviousYearUC.ShareType = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value);
					DtlsSHEndPreviousYearUC.PAN = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text);
					// The date is set only when the cell text parses as a date, and is written as
					// four-digit year, two-digit month and two-digit day separated by dashes.
					// Otherwise the property keeps its default.
					if (Information.IsDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text))
					{
						DtlsSHEndPreviousYearUC.AcquisitionDate = Strings.Format(Conversions.ToDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
					}
					// Val, then Math.Round, then Int64. Math.Round rounds halves to even, so 2.5
					// gives 2 and 3.5 gives 4. Fractions entered in the grid are lost.
					DtlsSHEndPreviousYearUC.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value))));
					DtlsSHEndPreviousYearUC.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value))));
					DtlsSHEndPreviousYearUC.IssuePricePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value))));
					DtlsSHEndPreviousYearUC.AmountReceived = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value))));
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(DtlsSHEndPreviousYearUC);
				}

				if (sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0)
				{
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>();
					RowCount = sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1;
					for (i = 0; i <= RowCount; i++)
					{
						ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson DtlsEquityShareEndPrvYr = new ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson();
						DtlsEquityShareEndPrvYr.ApplicantName = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text);
						DtlsEquityShareEndPrvYr.ResidentialStatus = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value);
						DtlsEquityShareEndPrvYr.ShareType = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value);
						// The free-text share type in column 3 is exported only when the type code
						// in column 2 is "OT".
						if (Operators.ConditionalCompareObjectEqual(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value, "OT", false))
						{
							DtlsEquityShareEndPrvYr.ShareTypeOthers = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text);
						}
						DtlsEquityShareEndPrvYr.PAN = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text);
						if (Information.IsDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text))
						{
							DtlsEquityShareEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
						}
						// Amounts use the same rounding as the first list.
						DtlsEquityShareEndPrvYr.NumberOfSharesApplied = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value))));
						DtlsEquityShareEndPrvYr.ApplicationMoneyReceived = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value))));
						DtlsEquityShareEndPrvYr.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value))));
						DtlsEquityShareEndPrvYr.ProposedIssuePrice = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value))));
						ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(DtlsEquityShareEndPrvYr);
					}
				}

				// This list is built only when its grid has rows.
				if (sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
				{
					ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>();
					RowCount = sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1;
					for (i = 0; i <= RowCount; i++)
					{
						ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson SHDtlsAnyTimePrevYearUC = new ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson();
						SHDtlsAnyTimePrevYearUC.ShareholderName = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text);
						SHDtlsAnyTimePrevYearUC.ResidentialStatus = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value);
						SHDtlsAnyTimePrevYearUC.ShareType = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value);
						SHDtlsAnyTimePrevYearUC.PAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text);
						SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value))));
						SHDtlsAnyTimePrevYearUC.FaceValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value))));
						SHDtlsAnyTimePrevYearUC.IssuePricePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value))));
						SHDtlsAnyTimePrevYearUC.AmountReceived = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value))));
						// Both dates in columns 9 and 10 are optional: each is set only when its
						// cell parses as a date.
						if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text))
						{
							SHDtlsAnyTimePrevYearUC.AcquisitionDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text), "yyyy-MM-dd");
						}
						if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text))
						{
							SHDtlsAnyTimePrevYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text), "yyyy-MM-dd");
						}
						// The cessation mode comes from the cell Value, like the type and status
						// codes.
						SHDtlsAnyTimePrevYearUC.CessationMode = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value);
						// The untrimmed text is tested, so a cell holding only spaces passes the
						// test and sets an empty PAN after trimming.
						if (Operators.CompareString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text, "", false) != 0)
						{
							SHDtlsAnyTimePrevYearUC.NewShareholderPAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text);
						}
						ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(SHDtlsAnyTimePrevYearUC);
					}
				}
			}
		}
	}
}
