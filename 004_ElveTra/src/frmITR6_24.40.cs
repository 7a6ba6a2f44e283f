/*
 * These are event handlers for a Windows Forms tax-return form built on FarPoint Spread grids.
 * Cell edits recompute derived columns on each row and rebuild running totals in text boxes. Some
 * totals are pushed into fixed cells of the sprLTCG sheet, and some text-change handlers chain one
 * total into the next. MouseDown and MouseEnter handlers point the shared TPITRMod1.activeSpread
 * at the grid in use, Advance handlers append a row when the user moves forward past the last one,
 * and Enter/Leave handlers call MaximiseSpread and MinimisedSprad. Amounts are read through
 * Conversion.Val, so a blank cell or box counts as zero.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{

	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Recomputes one row of the sprCG112A grid in a fixed order, because each step reads cells
		/// written by the step before it. Column 5 is computed as column 3 times column 4 only when
		/// column 0 is exactly "BE"; on other rows whatever is already in column 5 is used.
		/// Example: col3=100, col4=10, col9=12, col7=900, col11=50 gives col5=1000, col10=1200,
		/// col8=1000, col6=1000, col12=1050 and col13=-50.
		/// </summary>
		private void Cal_Capital112A( short intRow)
		{
			// Passing false makes this an exact, case-sensitive comparison, so "be" or "BE " does
			// not match.
			if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
			{
				sprCG112A_Sheet1.Cells[intRow, 5].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value), 4);
			}
			sprCG112A_Sheet1.Cells[intRow, 10].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value), 4);
			// Column 8 gets the smaller of column 10 and column 5. IIf evaluates both branches
			// before choosing.
			sprCG112A_Sheet1.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value)));
			// Column 6 gets the larger of column 8 and column 7, so column 7 acts as a floor.
			sprCG112A_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value)));
			// Math.Round with no digit count rounds to a whole number using banker's rounding, so
			// 2.5 becomes 2.
			sprCG112A_Sheet1.Cells[intRow, 12].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
			sprCG112A_Sheet1.Cells[intRow, 13].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
		}


		private void sprCG115AD_EditChange(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			// Recalculates only the edited row. Convert.ToInt16 throws an OverflowException for
			// rows above 32767.
			Cal_Capital115AD(Convert.ToInt16(eventArgs.Row));
		}

		private void sprVDA_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			// AdvanceNext is true when the user moves forward past the last cell. Adding one row
			// lets entry continue, while moving backward leaves the size unchanged.
			if (eventArgs.AdvanceNext)
			{
				sprVDA_Sheet1.RowCount++;
			}
		}

		private void sprVDA_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			// Clearing the boxes makes Val read them as 0, so the totals are rebuilt from scratch
			// instead of adding onto the previous result.
			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";
			// NonEmptyRowCount reaches up to the last row holding data, so blank rows in between
			// are also visited and add nothing.
			for (int i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
				// Negative differences are clamped. Example: col4=500 and col3=700 give -200,
				// which is stored as 0.
				if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0d)
				{
					sprVDA_Sheet1.Cells[i, 5].Value = 0;
				}
				// Only exact label matches are summed. A row with any other label still gets
				// column 5 computed but is left out of both totals.
				if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
				{
					txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
				}
				else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
				{
					txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
				}
			}
			// Passing the text through Val writes "0" rather than an empty string when no CG rows
			// exist. The same figure goes to txtVDACG and txtCGC2, which txtVDACG_TextChanged and
			// txtTotalCG_TextChanged below read.
			txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
		}

        private void sprTCS_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The choice in column 0 decides which cells are shaded light gray. Any other value
            // resets columns 1 to 9 to transparent. The two named branches only add shading and do
            // not clear cells grayed by an earlier choice.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
            }
        }

        private void txtVDACG_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Adds the VDA capital gain to txtCGIncome and writes the combined figure to
			// txtTotalCGTI.
			txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtVDACG.Text));
		}

		private void txtTotalCG_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Uses whatever txtCGC2 currently holds, which sprVDA_Change sets. This handler runs
			// on changes to txtTotalCG.
			txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
		}

		private void sprVDA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			// MouseDown and MouseEnter both set the shared field, so it follows whichever grid was
			// last clicked or hovered over.
			TPITRMod1.activeSpread = sprVDA;
		}

		private void sprVDA_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprVDA;
		}
		private void sprSchIFPartenerDetail_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprSchIFPartenerDetail;
		}

        private void sprTPSAPaymentDetails_EditChange(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            // The two boxes receive the same sum of column 4 from every row and are cleared first
            // so the loop starts from 0.
            txtTaxesPaid.Text = "";
            txtTotalAmountDeposited.Text = "";
            for (short i = 0; i <= sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value));
                txtTotalAmountDeposited.Text = Conversions.ToString(Conversion.Val(txtTotalAmountDeposited.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value));
            }
            // The result is not clamped, so it goes negative when the taxes paid exceed the
            // additional tax.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        /// <summary>
        /// Builds the additional-tax chain step by step. Each step rounds to a whole number and
        /// reads the box written just before it, so the order matters. Example: an amount of 100000
        /// gives tax 18000, surcharge 2160, cess round(20160*0.04)=806, total 20966, and a net
        /// equal to 20966 minus the taxes paid.
        /// </summary>
        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            txtHealthEducationCess.Text = Conversions.ToString(System.Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Repeats the calculation in sprTPSAPaymentDetails_EditChange, so the net figure is
            // refreshed whichever side changes.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
           
        }
        private void sprTPSAPaymentDetails_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {
            if (eventArgs.AdvanceNext)
            {
                sprTPSAPaymentDetails_Sheet1.RowCount++;
            }
        }
        private void sprSchIFPartenerDetail_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            // Both partner totals are rebuilt from columns 5 and 6 on every change.
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            for (short i = 0; i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value));

            }
        }

        private void sprSchIFPartenerDetail_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {
            if (eventArgs.AdvanceNext)
            {
                sprSchIFPartenerDetail_Sheet1.RowCount++;
            }
        }

        private void sprSchIFPartenerDetail_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprTPSAPaymentDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprTPSAPaymentDetails;
        }

        /// <summary>
        /// TextBox54 sums column 0 over all rows. Rows whose column 6 is exactly "No" go into the
        /// taxable total, and every other value, blank included, goes into the not-taxable total.
        /// Example: rows (100, "No") and (50, "Yes") give 150, 100 and 50.
        /// </summary>
        private void sprDeduct9_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            txtTotalAmtNotTaxUsDTAALtcg.Text = "";
            txtTotalAmtTaxUsDTAALtcg.Text = "";
            TextBox54.Text = "";
            for (short i = 0; i <= sprDeduct9_Sheet1.NonEmptyRowCount - 1; i++)
            {
                TextBox54.Text = Conversions.ToString(Conversion.Val(TextBox54.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value));
                if (Operators.CompareString(sprDeduct9_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value));
                }
                else
                {
                    txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value));
                }
            }
            // The not-taxable total is copied into the fixed cell at row 98, column 4 of sprLTCG,
            // so moving rows in that sheet would misplace it.
            sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
        }

        private void sprDeduct9_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }

        private void sprSTCG4_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strTDSValue = "";
            // The combo text is expected in the form "code - description". The part before the
            // first dash stays in column 2 and the part after it goes to column 3. Example: "A -
            // Foo" gives "A" and "Foo". Text after a second dash is dropped. Because the rewritten
            // column 2 has no dash, closing the combo again does not split it a second time.
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strTDSValue = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strTDSValue, "-", -1, CompareMethod.Binary)[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strTDSValue, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSTCG4_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        private void sprDeduct9_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strTDSValue = "";
            // Uses the same dash split as sprSTCG4_ComboCloseUp, applied to columns 2 and 3 of
            // sprDeduct9.
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strTDSValue = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strTDSValue, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strTDSValue, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void cbo115BA_TextChanged(System.Object sender, System.EventArgs e)
        {

        }
        private void txtOS562xii_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Reuses the grid's recalculation with null arguments, so sprOS2_Change throws a
            // NullReferenceException if it reads sender or its event args.
            sprOS2_Change(null, null);
        }
        private void sprSch80IAC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprSch80IAC;
        }

        private void sprSch80IAC_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {
            if (eventArgs.AdvanceNext)
            {
                // Grows the grid by one row when the user advances past the end. The same pattern
                // is used for sprsch80LA and spr80GGC below.
                sprSch80IAC_Sheet1.RowCount++;
            }
        }
        private void sprSch80LA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprsch80LA;
        }

        private void sprsch80LA_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {
            if (eventArgs.AdvanceNext)
            {
                sprsch80LA_Sheet1.RowCount++;
            }
        }
        private void spr80GGC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {
            if (eventArgs.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount++;
            }
        }

        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            // Calls MaximiseSpread when focus enters the grid. The matching Leave handler calls
            // MinimisedSprad, and the same pair is repeated for the grids below.
            MaximiseSpread(spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        private void sprsch80LA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprsch80LA);
        }

        private void sprsch80LA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprsch80LA);
        }

        private void sprSch80IAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSch80IAC);
        }

        private void sprSch80IAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSch80IAC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGC);

        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The four totals are reset to "0" before the loop re-adds every row.
            txt80GGCCash.Text = Convert.ToString(0);
            txt80GGCOther.Text = Convert.ToString(0);
            txt80GGCTotal.Text = Convert.ToString(0);
            txt80GGCeligibleamt.Text = Convert.ToString(0);
            for (short row = 0; row <= (spr80GGC_Sheet1.NonEmptyRowCount - 1); row++)
            {
                // Column 3 is set by late-bound Visual Basic addition of the raw values in columns
                // 1 and 2, not through Val. Column 4, the eligible amount, is only summed and
                // never computed here.
                spr80GGC_Sheet1.Cells[row, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[row, 1].Value, spr80GGC_Sheet1.Cells[row, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[row, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[row, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[row, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[row, 4].Value));
            }
        }

        private void sprsch80LA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtsch80LATotal.Text = "";
            for (short row = 0; row <= (sprsch80LA_Sheet1.NonEmptyRowCount - 1); row++)
            {
                // Sums column 7 of every row into the schedule total.
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[row, 7].Value));
            }
        }

        private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
        {
            // Both differences are computed and any negative one is clamped to 0, so at most one
            // of the two boxes is positive. Example: a payable of 5000 and a refund of 2000 give a
            // tax payable of 3000 and a net refund of 0.
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0)
                txtTaxPay115TD.Text = Convert.ToString(0);
            if (Conversion.Val(txtNetRefund115TD.Text) < 0)
                txtNetRefund115TD.Text = Convert.ToString(0);
        }

        private void txtBalance115AD_TextChanged(object sender, EventArgs e)
        {
            // Copies the balance into the fixed cell at row 74, column 4 of sprLTCG.
            sprLTCG_Sheet1.Cells[74, 4].Value = Conversion.Val(txtBalance115AD.Text);
        }

        private void txtBalance112A_TextChanged(object sender, EventArgs e)
        {
            // Copies the balance into the fixed cell at row 40, column 4 of sprLTCG.
            sprLTCG_Sheet1.Cells[40, 4].Value = Conversion.Val(txtBalance112A.Text);
        }

        private void sprBBS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Columns 7, 9 and 11 are computed in order because each one reads the one before it.
            // Example: columns 4, 5 and 6 at 10 each, column 8 at 5 and column 10 at 15 give
            // col7=30, col9=35 and col11=20.
            for (short i = 0; i <= sprBBS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprBBS_Sheet1.Cells[i, 3].Value = Conversion.Val(sprBBS_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprBBS_Sheet1.Cells[i, 2].Value);
                sprBBS_Sheet1.Cells[i, 7].Value = Conversion.Val(sprBBS_Sheet1.Cells[i, 5].Value) + Conversion.Val(sprBBS_Sheet1.Cells[i, 6].Value) + Conversion.Val(sprBBS_Sheet1.Cells[i, 4].Value);
                sprBBS_Sheet1.Cells[i, 9].Value = Conversion.Val(sprBBS_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprBBS_Sheet1.Cells[i, 7].Value);
                sprBBS_Sheet1.Cells[i, 11].Value = Conversion.Val(sprBBS_Sheet1.Cells[i, 9].Value) - Conversion.Val(sprBBS_Sheet1.Cells[i, 10].Value);
            }
        }

        private void sprIASDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            TPITRMod1.activeSpread = sprIASDetails;
        }

        private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Sums column 1 of every row into the pass-through income box after clearing it.
            txtOS_SI_PassIncome.Text = "";
            for (short i = 0; i <= sprOSPTI_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
            }
        }
    }
}
