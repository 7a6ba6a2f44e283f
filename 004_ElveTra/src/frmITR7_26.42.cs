/*
 * Recalculates the form's derived totals each time an input text box changes, and handles a few
 * spreadsheet events. Each total handler re-reads every one of its inputs with Conversion.Val and
 * rewrites the whole result, so the value is the same whichever input fired it. Conversion.Val
 * returns 0 for empty or non-numeric text. The spread handlers add rows when the user advances
 * past the end and split "code - text" combo picks into two cells. They also record the last grid
 * clicked in the shared TPITRMod1.activeSpread. The Form 10BB import writes values read from a
 * JSON file into the grid next to values taken from this form, and the change handler then colours
 * every row where the two differ.
 */
using Microsoft;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{

		private void txtIncomeChargeable11B_TextChanged(object sender, EventArgs e)
		{
			// Adds eight addition items into the total. Separately, it copies the 11B amount alone
			// into the 115BBI box; for example, "250" gives 250 there, whatever the other seven
			// boxes hold.
			txtTotalAddition.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text) + Conversion.Val(txtIncomeExemptionUs11.Text) + Conversion.Val(txtIncomeChargeableUs12.Text) + Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text) + Conversion.Val(txtAmtExemption11D2017.Text) + Conversion.Val(txtIncExp3BUS80G.Text) + Conversion.Val(txtIncExp1BUS80G.Text) + Conversion.Val(txtExmpnotallowIT.Text));
			txtIncCharge115BBI.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text));
		}

		private void txtAmtDeemedToBeApplied_TextChanged(object sender, EventArgs e)
		{
			txtTotalDed.Text = Conversions.ToString(Conversion.Val(txtAmtApplied.Text) + Conversion.Val(txtRepaymentOfLoan.Text) + Conversion.Val(txtAmtAppliedSpecifiedMode.Text) + Conversion.Val(txtAmtDeemedToBeApplied.Text) + Conversion.Val(txtAmtAccumulatedAmtTotal.Text) + Conversion.Val(txtAmtAccumulated112.Text));
		}

		private void txtBusinessTrustIncome_TextChanged(object sender, EventArgs e)
		{
			// Clamps the corpus part at zero before adding, so extra deductions never cut into the
			// other additions. For example, corpus 1000 and deductions 1500 give -500, which
			// becomes 0, and the total is then additions plus business trust income.
			double value = Conversion.Val(txtCorpusNotExemption.Text) - Conversion.Val(txtTotalDed.Text);
			if (value < 0d)
			{
				value = 0d;
			}

			txt7Total.Text = Conversions.ToString(value + Conversion.Val(txtTotalAddition.Text) + Conversion.Val(txtBusinessTrustIncome.Text));
			// A second clamp, because the additions themselves can be negative and could still
			// make the sum negative.
			if (Conversion.Val(txt7Total.Text) < 0.0)
			{
				txt7Total.Text = Conversions.ToString(0);
			}
		}

		private void sprVDA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			sprVDA_Change(null, null);
		}

		private void chkAuto6_CheckedChanged(object sender, EventArgs e)
		{
			if (chkAuto6.Checked)
			{
				// Takes 15 percent of the income held under trust, rounded to a whole number. For
				// example, 10003 × 0.15 = 1500.45, which becomes 1500. Math.Round without a mode
				// rounds ties to even.
				txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(Math.Round(Conversion.Val(txtIncomeHeldUnderTrust.Text) * 0.15));
			}
			else
			{
				// Unticking the box resets the accumulated amount to 0 instead of leaving the last
				// computed value.
				txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(0);
			}
		}

		private void sprSchjA2_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				{
					var withBlock = sprSchjA2_Sheet1;
					// Adds exactly one row when the user moves forward past the last cell. The
					// checked addition throws on Int32 overflow instead of wrapping.
					withBlock.RowCount = checked(withBlock.RowCount + 1);
				}
			}
		}

		private void sprschJB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				{
					var withBlock = sprschJB_Sheet1;
					withBlock.RowCount = checked(withBlock.RowCount + 1);
				}
			}
		}

		private void txtAccumulate15_TextChanged(object sender, EventArgs e)
		{
			{
				var withBlock = spr115BBI_Sheet1;
				// Mirrors the box into row 0, column 1 of the 115BBI grid. Non-numeric text is
				// written as 0.
				withBlock.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text));
			}
		}

		private void txtTotAmountNotAppliedCurrAY_TextChanged(object sender, EventArgs e)
		{
			{
				var withBlock = spr115BBI_Sheet1;
				// Same mirroring as above, but into row 1, column 1 of the 115BBI grid.
				withBlock.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
			}
		}

		private void txtPartB33ix_TextChanged(object sender, EventArgs e)
		{
			txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(txtPartB33i.Text) + Conversion.Val(txtPartB33ii.Text) + Conversion.Val(txtPartB33iii.Text) + Conversion.Val(txtPartB33iv.Text) + Conversion.Val(txtPartB33v.Text) + Conversion.Val(txtPartB33vi.Text) + Conversion.Val(txtPartB33vii.Text) + Conversion.Val(txtPartB33viii.Text) + Conversion.Val(txtPartB33ix.Text));
		}

		private void txtPartB34v_TextChanged(object sender, EventArgs e)
		{
			txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(txtPartB34i.Text) + Conversion.Val(txtPartB34ii.Text) + Conversion.Val(txtPartB34iii.Text) + Conversion.Val(txtPartB34iv.Text) + Conversion.Val(txtPartB34v.Text) + Conversion.Val(txtIncTaxAct.Text));
		}

		private void txtPartB35_TextChanged(object sender, EventArgs e)
		{
			// The 31 − 32 + 33x part is only added when it is positive. For example, 100 − 300 +
			// 50 = −150, which is dropped, so the sum becomes 34vi + 35 alone.
			double value = Conversion.Val(txtPartB31.Text) - Conversion.Val(txtPartB32.Text) + Conversion.Val(txttotalPartB33x.Text);
			if (value > 0.0)
			{
				txtSumPartB36.Text = Conversions.ToString(value + Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
			}
			else
			{
				txtSumPartB36.Text = Conversions.ToString(Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
			}
		}

		private void txtT3STCG30Per_TextChanged(object sender, EventArgs e)
		{
			// Sums the four short-term gain categories and clamps the result at zero.
			txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(txtT3STCGApp.Text) + Conversion.Val(txtT3STCG30Per.Text) + Conversion.Val(txtT3STCGDTAA.Text) + Conversion.Val(txtT3STCG20Per.Text));
			if (Conversion.Val(txtPartB37iiia.Text) < 0.0)
			{
				txtPartB37iiia.Text = Conversions.ToString(0);
			}
		}

		private void txtT3LTCGDTAA_TextChanged(object sender, EventArgs e)
		{
			txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(txtT3LTCGDTAA.Text) + Conversion.Val(txtT3LTCG125Per.Text));
			if (Conversion.Val(txtPartB37iiib.Text) < 0.0)
			{
				txtPartB37iiib.Text = Conversions.ToString(0);
			}
		}

		private void txtPartB37iiib_TextChanged(object sender, EventArgs e)
		{
			// Combines the two subtotals above. Each is already clamped, so the check below only
			// matters if one was typed in by hand.
			txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(txtPartB37iiia.Text) + Conversion.Val(txtPartB37iiib.Text));
			if (Conversion.Val(txtPartB37iiic.Text) < 0.0)
			{
				txtPartB37iiic.Text = Conversions.ToString(0);
			}
		}

		private void txtPartB37iv_TextChanged(object sender, EventArgs e)
		{
			// The inputs are parts i, ii, iiie and iv.
			txtPartB37v.Text = Conversions.ToString(Conversion.Val(txtPartB37i.Text) + Conversion.Val(txtPartB37ii.Text) + Conversion.Val(txtPartB37iiie.Text) + Conversion.Val(txtPartB37iv.Text));
		}

		private void txtPartB38_TextChanged(object sender, EventArgs e)
		{
			// No clamp here; if 38 exceeds 36 plus 37v, the result is negative.
			txtPartB39.Text = Conversions.ToString(Conversion.Val(txtSumPartB36.Text) + Conversion.Val(txtPartB37v.Text) - Conversion.Val(txtPartB38.Text));
		}

		private void txtPartB312_TextChanged(object sender, EventArgs e)
		{
			// Subtracts 310, 311 and 312 from 39, with no floor at zero.
			txtPartB313.Text = Conversions.ToString(Conversion.Val(txtPartB39.Text) - Conversion.Val(txtPartB310.Text) - Conversion.Val(txtPartB311.Text) - Conversion.Val(txtPartB312.Text));
		}

		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			// Keeps this grid in the shared activeSpread field until another grid's mouse-down
			// overwrites it.
			TPITRMod1.activeSpread = sprVDA;
		}

		private void sprSchIA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchIA;
		}

		private void sprSchDA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchDA;
		}

		private void txtCorpusDonationUS80G_TextChanged_1(object sender, EventArgs e)
		{
			// Voluntary corpus is the 80G donations plus the other corpus donations.
			txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
		}

		private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var tmpStr = default(string);
			// A combo pick shaped like "code - text" is split on "-". The trimmed first piece
			// stays in column 2 and the second goes to column 3. Any later pieces are dropped: "A1
			// - Rent - Misc" gives "A1" and "Rent". Text with no hyphen is left as is.
			if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				tmpStr = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
				sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(tmpStr, "-", -1, CompareMethod.Binary)[0]);
				sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(tmpStr, "-", -1, CompareMethod.Binary)[1]);
			}

			// Focus returns to column 2 whether or not a split happened.
			sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var tmpStr = default(string);
			if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				tmpStr = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
				sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(tmpStr, "-", -1, CompareMethod.Binary)[0]);
				sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(tmpStr, "-", -1, CompareMethod.Binary)[1]);
			}

			sprSTCG4_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void txtFCorpusFundDonationOther80G2b_TextChanged(object sender, EventArgs e)
		{
			txtFCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text) + Conversion.Val(txtFCorpusFundDonationUS80G2b.Text));
		}

		private void sprSchduleIE4_Change(object sender, ChangeEventArgs e)
		{
			// Resets the total to 0, then adds column 8 of each row from 0 to NonEmptyRowCount −
			// 1. If the grid is empty, the loop never runs and the total stays 0.
			txtIE4GrossAnnualReceipt.Text = Conversions.ToString(0);
			frmITR7_26 tmpFor;
			tmpFor = this;
			// The loop counter is the form's own field i (tmpFor is this), so after the loop that
			// field holds NonEmptyRowCount.
			int tmpFor3 = checked(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
			tmpFor.i = 0;
			while (tmpFor.i <= tmpFor3)
			{
				txtIE4GrossAnnualReceipt.Text = Conversions.ToString(Conversion.Val(txtIE4GrossAnnualReceipt.Text) + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Text));
				tmpFor.i = checked(tmpFor.i + 1);
			}
		}

		private void sprFirm_Enter(object sender, EventArgs e)
		{
			// MaximiseSpread on Enter is paired with MinimisedSprad on Leave, and the same pairing
			// is used for sprUnlisted below.
			MaximiseSpread(sprFirm);
		}

		private void sprFirm_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprFirm);
		}

		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprUnlisted);
		}

		private void btnimport10bb_Click(object sender, EventArgs e)
		{
			var d = new OpenFileDialog();
			{
				var withBlock = d;
				withBlock.DefaultExt = ".json";
				withBlock.Filter = "json File (*.json)|*.json";
			}

			// Any result other than Cancel goes on to the import.
			if (d.ShowDialog() != DialogResult.Cancel)
			{
				{
					var withBlock1 = this;
					ImportJson10bb(d.FileName);
					MessageBox.Show("Import Json Successfully");
					// Re-runs the row comparison so the newly imported values are coloured right
					// away.
					withBlock1.Sprform10bb_Change(null, null);
				}
			}
		}

		private void ImportJson10bb(string FileName)
		{
			// Reads the whole file as text. A read error here is not caught.
			string file = File.ReadAllText(FileName);
			FORM10BB23MainWithMetaDataJson.Form10BB23MainJson json;
			// Text containing "filingType" is first parsed as the wrapper format and its data
			// member is used. If that is null, the text is parsed again as the bare form. Text
			// without the marker is parsed only as the bare form.
			if (file.Contains("filingType"))
			{
				var json1 = new FORM10BB23MainWithMetaDataJson();
				json = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson>(file).data;
				if (json is null)
				{
					json = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(file);
					// A null result leaves the grid untouched.
					if (json is null)
						return;
				}
			}
			else
			{
				json = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(file);
				if (json is null)
					return;
			}

			// Column 5 receives the imported figures, in a fixed order for rows 0 to 10.
			Sprform10bb_Sheet1.Cells[0, 5].Value = json.form10bbnewApplIncDonFundA;
			Sprform10bb_Sheet1.Cells[1, 5].Value = json.form10bbnewApplIncDonFundB;
			Sprform10bb_Sheet1.Cells[2, 5].Value = json.form10bbnewApplIncDonFundC;
			Sprform10bb_Sheet1.Cells[3, 5].Value = json.form10bbnewApplIncDonFundD;
			Sprform10bb_Sheet1.Cells[4, 5].Value = json.form10bbnewApplIncDonFundE;
			Sprform10bb_Sheet1.Cells[5, 5].Value = json.form10bbnewApplIncDonFundF;
			Sprform10bb_Sheet1.Cells[6, 5].Value = json.form10bbnewApplDisAmount;
			Sprform10bb_Sheet1.Cells[7, 5].Value = json.form10bbnewAplIncAutoAmtB;
			Sprform10bb_Sheet1.Cells[8, 5].Value = json.form10bbnewApplIncDonFundI;
			Sprform10bb_Sheet1.Cells[9, 5].Value = json.form10bbnewApplIncDonFundJ;
			Sprform10bb_Sheet1.Cells[10, 5].Value = json.form10bbnewApplIncDonFundK;
			// Column 3 receives this form's own figures, taken from column 3 of the ER grid and
			// from the text boxes, all passed through Conversion.Val. Each row here pairs with the
			// column 5 row of the same index.
			Sprform10bb_Sheet1.Cells[0, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value);
			Sprform10bb_Sheet1.Cells[1, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value);
			Sprform10bb_Sheet1.Cells[2, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value);
			Sprform10bb_Sheet1.Cells[3, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value);
			Sprform10bb_Sheet1.Cells[4, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value);
			Sprform10bb_Sheet1.Cells[5, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value);
			Sprform10bb_Sheet1.Cells[6, 3].Value = Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
			Sprform10bb_Sheet1.Cells[7, 3].Value = Conversion.Val(txtAmtExemption11D2017.Text);
			Sprform10bb_Sheet1.Cells[8, 3].Value = Conversion.Val(txtAmtDeemedToBeApplied.Text);
			Sprform10bb_Sheet1.Cells[9, 3].Value = Conversion.Val(txtAmtAccumulated112.Text);
			Sprform10bb_Sheet1.Cells[10, 3].Value = Conversion.Val(txtAmtAccumulatedAmtTotal.Text);
			// Rows 11 to 19 repeat the same pattern: the imported figure in column 5, then the
			// form's figure in column 3.
			Sprform10bb_Sheet1.Cells[11, 5].Value = json.form10bbnewAnnAmt;
			Sprform10bb_Sheet1.Cells[12, 5].Value = json.form10bbnewIncomeAccAmt;
			Sprform10bb_Sheet1.Cells[13, 5].Value = json.form10bbnewDeemedIncAmt;
			Sprform10bb_Sheet1.Cells[14, 5].Value = json.form10bbnewEarlierInc;
			Sprform10bb_Sheet1.Cells[15, 5].Value = json.form10bbnewAplCorpus;
			Sprform10bb_Sheet1.Cells[16, 5].Value = json.form10bbnewBrrFund;
			Sprform10bb_Sheet1.Cells[17, 5].Value = json.form10bbnewAplAnyOthr;
			Sprform10bb_Sheet1.Cells[18, 5].Value = json.form10bbnewApplInvAmount;
			Sprform10bb_Sheet1.Cells[19, 5].Value = json.form10bbnewApplRepayAmount;
			Sprform10bb_Sheet1.Cells[11, 3].Value = Conversion.Val(txtIncomeExemptionUs11.Text);
			Sprform10bb_Sheet1.Cells[12, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value);
			Sprform10bb_Sheet1.Cells[13, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value);
			Sprform10bb_Sheet1.Cells[14, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value);
			Sprform10bb_Sheet1.Cells[15, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value);
			Sprform10bb_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value);
			Sprform10bb_Sheet1.Cells[17, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value);
			Sprform10bb_Sheet1.Cells[18, 3].Value = Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
			Sprform10bb_Sheet1.Cells[19, 3].Value = Conversion.Val(txtRepaymentOfLoan.Text);
		}

		private void Sprform10bb_Change(object sender, ChangeEventArgs e)
		{
			// The row count is narrowed to short in a checked cast, so more than 32767 rows would
			// throw OverflowException.
			var loopTo = (short)(checked((short)(Sprform10bb_Sheet1.NonEmptyRowCount - 1)));
			for (short j = 0, tmpFor2 = loopTo; j <= tmpFor2; j = checked((short)unchecked(j + 1)))
			{
				// Compares columns 3 and 5 with Visual Basic late-bound equality, using binary
				// text comparison because the last argument is false. A mismatch turns the row
				// pink, and equality resets it to white.
				if (Conversions.ToBoolean(Operators.NotObject(Operators.CompareObjectEqual(Sprform10bb_Sheet1.Cells[(int)j, 3].Value, Sprform10bb_Sheet1.Cells[(int)j, 5].Value, false))))
				{
					Sprform10bb_Sheet1.Rows[(int)j].BackColor = Color.LightPink;
				}
				else
				{
					Sprform10bb_Sheet1.Rows[(int)j].BackColor = Color.White;
				}
			}
		}

		private void btnimport10b_Click(object sender, EventArgs e)
		{
			var d = new OpenFileDialog();
			{
				var withBlock = d;
				withBlock.DefaultExt = ".json";
				withBlock.Filter = "json File (*.json)|*.json";
			}

			if (d.ShowDialog() != DialogResult.Cancel)
			{
				{
					var withBlock1 = this;
					// Runs the 10B import. Unlike the 10BB button, it does not run a row
					// comparison afterwards.
					ImportJson10b(d.FileName);
					MessageBox.Show("Import Json Successfully");
				}
			}
		}
	}
}
