/*
 * Works on the spreadsheet grids of the frmITR2U_24 form and loads donation records from the
 * database into them. One routine limits an amount on the brought-forward loss grid to the value
 * in the column beside it. Another spreads one row's balance from that grid across columns 5 down
 * to 1 of a row in the current-year set-off grid. The donation loader reads Donation rows for the
 * assessee and assessment year held in TPITRMod1, sorts each into one of four grids by its
 * donation name, then loads Donation80GGA rows into a fifth grid. After each batch it calls the
 * grids' change handlers directly.
 */
using System;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Caps column 2 of the brought-forward loss grid at column 1, row by row, so column 2 can
		/// never exceed the amount beside it. For example, 800 in column 2 against 500 in column 1
		/// becomes 500. Values are compared through Conversion.Val, so both cells are read as
		/// numbers.
		/// </summary>
		private void RecalculateBFLALoss()
		{
			short intRow;
			// Starts at row 1 and stops after row 10, so row 0 is never checked or changed.
			intRow = 1;
			do
			{
				if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intRow, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intRow, 1].Value))
				{
					sprSetoffBfLosses_Sheet1.Cells[(int)intRow, 2].Value =sprSetoffBfLosses_Sheet1.Cells[(int)intRow, 1].Value;
				}
				intRow = (short)(intRow + Convert.ToInt16(1));
			}
			while (intRow <= 10);
		}

		/// <summary>
		/// Takes the balance in column 3 of row intBFLARow of the brought-forward loss grid and
		/// applies it to row intCGRow of the current-year grid. It works column by column from 5
		/// down to 1. Each column keeps its own value while the balance is larger and the balance
		/// is reduced by it. The first column the balance fails to exceed is overwritten with what
		/// is left, and every column to its left ends at 0.
		/// </summary>
		private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
		{
			double strBalance;
			strBalance = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 3].Value);
			// If the balance exactly equals the cell, the else branch runs: the cell is rewritten
			// with the same value and the balance drops to 0.
			if (strBalance > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value))
			{
				strBalance = strBalance - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value);
			}
			else
			{
				// Column 5 always receives a value. If the brought-forward balance is 0, this
				// writes 0 here and the later branches zero columns 1 to 4, so the whole row is
				// cleared.
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = strBalance;
				strBalance = 0;
			}

			if (strBalance > 0)
			{
				if (strBalance > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value))
				{
					strBalance = strBalance - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = strBalance;
					strBalance = 0;
				}
			}
			else
			{
				// Once the balance is used up, the columns still to the left are zeroed here. The
				// later else branches zero some of them again, so the end result is the same
				// whichever column used up the balance.
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
			}

			if (strBalance > 0)
			{
				// Worked case: balance 100 with column 5 = 30 and column 4 = 50 leaves 20, which
				// is not more than column 3 = 40. Column 3 becomes 20, and columns 2 and 1 become
				// 0.
				if (strBalance > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value))
				{
					strBalance = strBalance - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = strBalance;
					strBalance = 0;
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
			}

			if (strBalance > 0)
			{
				if (strBalance > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value))
				{
					strBalance = strBalance - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = strBalance;
					strBalance = 0;
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
			}

			// Whatever is still left after column 2 goes entirely into column 1. That cell is not
			// compared first, so its old value is replaced even when the balance is larger.
			if (strBalance > 0)
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = strBalance;
				strBalance = 0;
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
			}
		}

		/// <summary>
		/// Loads the donation grids for the current assessee and assessment year. Each grid keeps
		/// its own next-row counter, so records are packed from row 0 in the order the query
		/// returns them.
		/// </summary>
		private void FillDonations()
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			int iR;
			int RoEc = 0;
			int RoEd = 0;
			int RoEe = 0;
			int RoEf = 0;
			// The assessment year has its single quotes doubled before going into the SQL text.
			// The assessee number is appended as it stands.
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				for (iR = 0; iR <= dt.Rows.Count - 1; iR++)
				{
                    // A null strDonation is read as an empty string, which the switch below sends
                    // to the 80GA grid.
                    string str80GType = Convert.ToString(Interaction.IIf(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(dt.Rows[iR]["strDonation"]) is DBNull, "", System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(dt.Rows[iR]["strDonation"])));
                    switch (str80GType)
					{
						case "Jawaharlal Nehru Memorial Fund":
						case "Prime Minister's Drought Relief Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							{

								// 80GB
								if (RoEc >= this.spr80GB_Sheet1.RowCount)
								{
									this.spr80GB_Sheet1.RowCount += 1;
								}
								spr80GB_Sheet1.Cells[RoEc, 0].Text = dt.Rows[iR]["DonationFor"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 1].Text = dt.Rows[iR]["Address1"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 2].Text = dt.Rows[iR]["City"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 3].Text = dt.Rows[iR]["State"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 4].Text = dt.Rows[iR]["PinCode"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 5].Text = dt.Rows[iR]["PAN"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 6].Text = dt.Rows[iR]["ArnNbr"].ToString();
								spr80GB_Sheet1.Cells[RoEc, 7].Value = Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								// Column 8 holds the non-cash part. With DonationAmt 5000 and
								// CashDonation 2000, column 7 gets 2000 and column 8 gets 3000.
								spr80GB_Sheet1.Cells[RoEc, 8].Value = Conversion.Val(dt.Rows[iR]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								// Column 9 is rebuilt from columns 7 and 8, so it equals
								// DonationAmt: 2000 + 3000 = 5000 in the example above. Column 10
								// is copied from the stored deductible amount, not calculated
								// here.
								spr80GB_Sheet1.Cells[RoEc, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[RoEc, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[RoEc, 8].Value);
								spr80GB_Sheet1.Cells[RoEc, 10].Value = Conversion.Val(dt.Rows[iR]["DonationDeductibleAmt"].ToString());
								RoEc += 1;
								break;
							}

						case "National Defence Fund":
						case "Maharashtra Chief Minister's Relief Fund":
						case "Prime Minister's National Relief Fund":
						case "Prime Minister's Armenia Earthquake Relief Fund":
						case "National Foundation for Communal Harmony":
						case "Approved University or Educational Institution of National Eminence":
						case "Africa (Public Contribution-India) Fund":
						case "Donations having no monitory ceiling":
						case "Chief Minister Relief Fund":
						case "Clean Ganga Fund":
						// An empty donation name, including one that was null in the database,
						// falls into this group.
						case "":
						case "National Children's Fund":
						case "Zila Saksharta Samiti":
						case "National Blood Transfusion Council and State Council for Blood Transfusion":
						case "State Govt for the Medical Relief to the poor":
						case "Central Welfare Fund of the Air Force":
						case "Central Welfare Fund of the Indian Naval Benevolent":
						case "Central Welfare Fund of the Army":
						case "Andhra Pradesh Chief Minister Cyclone Relief Fund":
						case "National Illness Assistance Fund":
						case "Lieutenant Govt Relief Fund":
						case "National Sport Fund":
						case "National Cultural Fund":
						case "Technology Development and Application Fund":
						case "Swachh Bharat Kosh":
						case "National fund for control of Drug Abuse":
						case "PM Cares Fund":
						// Each of these names, along with the empty name, is written to the 80GA
						// grid using the same column layout as the 80GB grid.
						case "Donations deductible 100% of without Qualifying amount":
							{

								// 80GA
								if (RoEd >= this.spr80GA_Sheet1.RowCount)
								{
									this.spr80GA_Sheet1.RowCount += 1;
								}
								spr80GA_Sheet1.Cells[RoEd, 0].Text = dt.Rows[iR]["DonationFor"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 1].Text = dt.Rows[iR]["Address1"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 2].Text = dt.Rows[iR]["City"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 3].Text = dt.Rows[iR]["State"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 4].Text = dt.Rows[iR]["PinCode"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 5].Text = dt.Rows[iR]["PAN"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 6].Text = dt.Rows[iR]["ArnNbr"].ToString();
								spr80GA_Sheet1.Cells[RoEd, 7].Value = Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GA_Sheet1.Cells[RoEd, 8].Value = Conversion.Val(dt.Rows[iR]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GA_Sheet1.Cells[RoEd, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[RoEd, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[RoEd, 8].Value);
								spr80GA_Sheet1.Cells[RoEd, 10].Value = Conversion.Val(dt.Rows[iR]["DonationDeductibleAmt"].ToString());
								RoEd += 1;
								break;
							}

						// Only this exact name goes to the 80GC grid. Names that match no case
						// have no default branch and are skipped without being shown.
						case "Donations deductible 100% of Qualifying amount":
							{

								// 80GC
								if (RoEe >= this.spr80GC_Sheet1.RowCount)
								{
									this.spr80GC_Sheet1.RowCount += 1;
								}
								spr80GC_Sheet1.Cells[RoEe, 0].Text = dt.Rows[iR]["DonationFor"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 1].Text = dt.Rows[iR]["Address1"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 2].Text = dt.Rows[iR]["City"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 3].Text = dt.Rows[iR]["State"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 4].Text = dt.Rows[iR]["PinCode"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 5].Text = dt.Rows[iR]["PAN"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 6].Text = dt.Rows[iR]["ArnNbr"].ToString();
								spr80GC_Sheet1.Cells[RoEe, 7].Value = Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GC_Sheet1.Cells[RoEe, 8].Value = Conversion.Val(dt.Rows[iR]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GC_Sheet1.Cells[RoEe, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[RoEe, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[RoEe, 8].Value);
								spr80GC_Sheet1.Cells[RoEe, 10].Value = Conversion.Val(dt.Rows[iR]["DonationDeductibleAmt"].ToString());
								RoEe += 1;
								break;
							}

						// Only this exact name goes to the 80GD grid. Its columns are filled the
						// same way as the other three grids.
						case "Donations deductible 50% of Qualifying amount":
							{

								// 80GD
								if (RoEf >= this.spr80GD_Sheet1.RowCount)
								{
									this.spr80GD_Sheet1.RowCount += 1;
								}

								spr80GD_Sheet1.Cells[RoEf, 0].Text = dt.Rows[iR]["DonationFor"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 1].Text = dt.Rows[iR]["Address1"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 2].Text = dt.Rows[iR]["City"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 3].Text = dt.Rows[iR]["State"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 4].Text = dt.Rows[iR]["PinCode"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 5].Text = dt.Rows[iR]["PAN"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 6].Text = dt.Rows[iR]["ArnNbr"].ToString();
								spr80GD_Sheet1.Cells[RoEf, 7].Value = Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GD_Sheet1.Cells[RoEf, 8].Value = Conversion.Val(dt.Rows[iR]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[iR]["CashDonation"].ToString());
								spr80GD_Sheet1.Cells[RoEf, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[RoEf, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[RoEf, 8].Value);
								spr80GD_Sheet1.Cells[RoEf, 10].Value = Conversion.Val(dt.Rows[iR]["DonationDeductibleAmt"].ToString());
								RoEf += 1;
								break;
							}
					}
				}
			}
			// The four change handlers are called directly with null sender and null arguments
			// after all rows are written, so those handlers must work with null arguments.
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
			// Runs a second query on the Donation80GGA table with the same assessee and year
			// filter, filled into a new table.
			TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			dt = new System.Data.DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			// The row counter here is the loop index itself, because every record lands in the one
			// grid.
			for (iR = 0; iR <= dt.Rows.Count - 1; iR++)
			{
				//*************NEW RECORD CREATION STARTS*************
				if (iR >= this.spr80GGA_Sheet1.RowCount - 1)
				{
					this.spr80GGA_Sheet1.RowCount += 1;
				}
				//*************NEW RECORD CREATION ENDS*************
                      this.spr80GGA_Sheet1.Cells[iR, 0].Text = dt.Rows[iR]["strDonation"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 1].Text = dt.Rows[iR]["DonationFor"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 2].Text = dt.Rows[iR]["Address1"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 3].Text = dt.Rows[iR]["City"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 4].Text = dt.Rows[iR]["State"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 5].Text = dt.Rows[iR]["PinCode"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 6].Text = dt.Rows[iR]["PAN"].ToString();
                      // Unlike the four grids above, the amounts here are copied as text with no
                      // Val conversion. The total and the eligible amount come from the database,
                      // not from a calculation.
                      this.spr80GGA_Sheet1.Cells[iR, 7].Text = dt.Rows[iR]["CashDonation"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 8].Text = dt.Rows[iR]["DonationAmt"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 9].Text = dt.Rows[iR]["DonationTotal"].ToString();
                      this.spr80GGA_Sheet1.Cells[iR, 10].Text = dt.Rows[iR]["DonationEligible"].ToString();
			}
			// As with the other grids, the 80GGA change handler runs once after loading, with null
			// arguments.
			spr80GGA_Change(null, null);
		}
	}
}
