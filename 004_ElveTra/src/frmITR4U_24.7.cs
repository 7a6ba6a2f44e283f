/*
 * Loads a saved updated-return record for the current assessee and assessment year into the form's
 * controls and spread sheets, and also paints and advances the form's tabs. FillITRU queries ITRU
 * using TPITRMod1.intAssesseeNo and TPITRMod1.strAY and copies the first row into text and combo
 * boxes. It turns the row's boolean flag columns into reason codes on the reasons sheet, then
 * reads ITRUDep and ITRUTaxDetails into the return and payment sheets. Each query overwrites the
 * shared TPITRMod1.strsql, and the form field i serves as the row cursor for the reasons sheet.
 * The DrawItem handler draws the selected tab caption bold in navy and the others in black, and
 * btnNext moves one tab forward.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4U_24 : Form
	{
		private void FillITRU()
		{
			// The assessment year is quoted as text in the filter, while the assessee number is
			// inserted unquoted.
			TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			// The two payment sheets keep separate counters, so each sheet fills from row 0
			// whatever the other holds.
			short paymentRow140B = 0;
			short paymentRowOther = 0;
			// With no saved row, nothing below runs and every control keeps its current value.
			if (table.Rows.Count > 0)
			{
				this.lblFillFrom.Text = "Open Saved Data";
				this.cboITRUITRType.Text = table.Rows[0]["Revretu"].ToString();
				this.mskITRUpan.Text = table.Rows[0]["Pan"].ToString();
				this.txtITRUAssesseeName.Text = table.Rows[0]["AssName"].ToString();
				this.txtITRUAdhaarNo.Text = table.Rows[0]["AdhaarNo"].ToString();
				this.txtITRUAdhaarId.Text = table.Rows[0]["AadharId"].ToString();
				this.cboITRUField139.Text = table.Rows[0]["Wfield"].ToString();
				this.cboITRUAssyr.Text = table.Rows[0]["PreFiledRet"].ToString();
				this.txtITRUAck.Text = table.Rows[0]["Ackno"].ToString();
				this.mskITRUDate.Text = table.Rows[0]["OriginalDate"].ToString();
				this.cboITRUfill139.Text = table.Rows[0]["secthprov"].ToString();
				this.cboITRUpdatingInc.Text = table.Rows[0]["Itr"].ToString();
				this.cboITRUTaxcredit.Text = table.Rows[0]["Taxcre"].ToString();
				this.cboITRUTaxReturn.Text = table.Rows[0]["Updretu"].ToString();
				// Conversion.Val reads only the leading numeric part, so an empty or non-numeric
				// value becomes 0. For example, "1500abc" shows as "1500" and "" shows as "0".
				this.txtITRUSal.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Incsal"].ToString()));
				this.txtITRUHP.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Inchp"].ToString()));
				this.txtITRUBP.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["IncBp"].ToString()));
				this.txtITRUCG.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Inccg"].ToString()));
				this.txtITRUOS.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Incothe"].ToString()));
				this.txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["TotaddInc"].ToString()));
				this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Totinc"].ToString()));
				// This field is copied from the form's current total income, not from the saved
				// row.
				this.txtITRUTotIncPartBTI.Text = this.txtTotalIncome.Text;
				this.txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtpay"].ToString()));
				this.txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtref"].ToString()));
				this.txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtvalidret"].ToString()));
				this.txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refuclaime"].ToString()));
				this.txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Totrefissue"].ToString()));
				this.txtITRU234F.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Retofinc"].ToString()));
				this.txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Regasstax"].ToString()));
				this.txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refuissue"].ToString()));
				this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refunotissue"].ToString()));
				this.txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Addinc"].ToString()));
				this.txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Netmt"].ToString()));
				this.txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Taxpaid"].ToString()));
				this.txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Relief89"].ToString()));
				// Setting RowCount to 0 and then to 5 clears any earlier reasons and leaves five
				// empty rows.
				this.sprITRUReasons_Sheet1.RowCount = 0;
				this.sprITRUReasons_Sheet1.RowCount = 5;
				// i marks the next free row. Each flag that is set writes its code at i and then
				// moves i down by one, so reasons are packed from the top with no gaps.
				this.i = 0;
				// The comparison is case-sensitive and matches the whole string, so only the exact
				// text "True" counts as set.
				if (Operators.CompareString(table.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
				{
					// For example, if Retpreviously and wrongHeadInc are both set, row 0 gets 1
					// and row 1 gets 3.
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 1;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 2;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 3;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 4;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 5;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 6;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 7;
					checked
					{
						this.i++;
					}
				}
				// OtherRate writes the text "OTH" instead of a number. Because it is checked
				// before codes 8 and 9, it appears above them in the sheet.
				if (Operators.CompareString(table.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = "OTH";
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["chkLossNotReported"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 8;
					checked
					{
						this.i++;
					}
				}
				if (Operators.CompareString(table.Rows[0]["Chk148"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 9;
					checked
					{
						this.i++;
					}
				}
				// The notice date and DIN are loaded whether or not the Chk148 flag is set.
				this.mskDate148.Text = table.Rows[0]["MskDate148"].ToString();
				this.txtDINNo.Text = table.Rows[0]["txtDIN148"].ToString();
				// A positive stored amount is added to what the box already holds rather than
				// replacing it. For example, 200 in the box plus 300 stored shows 500. Zero or a
				// negative amount leaves the box unchanged.
				if (Conversion.Val(table.Rows[0]["IntUS234B"].ToString()) > 0.0)
				{
					this.txtInterest234B.Text = Conversions.ToString(Conversion.Val(this.txtInterest234B.Text) + Conversion.Val(table.Rows[0]["IntUS234B"].ToString()));
				}
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				// For an empty table, lastRow is -1 and the loop body never runs.
				int lastRow = checked(table.Rows.Count - 1);
				for (int row = 0; row <= lastRow; row = checked(row + 1))
				{
					// The sheet grows one row whenever the next data row would land on its last
					// row, which keeps one blank row after the data. For example, with RowCount 3,
					// writing row 2 first raises RowCount to 4.
					if (row >= checked(this.sprITRUReturn_Sheet1.RowCount - 1))
					{
						this.sprITRUReturn_Sheet1.RowCount = checked(this.sprITRUReturn_Sheet1.RowCount + 1);
					}
					this.sprITRUReturn_Sheet1.Cells[row, 0].Text = Conversions.ToString(table.Rows[row]["DepYear"]);
					this.sprITRUReturn_Sheet1.Cells[row, 1].Text = Conversions.ToString(table.Rows[row]["RevRet"]);
					this.sprITRUReturn_Sheet1.Cells[row, 2].Text = Conversions.ToString(table.Rows[row]["UpdRet"]);
				}
				TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				int lastPayment = checked(table.Rows.Count - 1);
				for (int payment = 0; payment <= lastPayment; payment = checked(payment + 1))
				{
					// Rows whose PaymentType equals "140B(1)" go to the first payment sheet. Every
					// other type, including null, goes to the second.
					if (Operators.ConditionalCompareObjectEqual(table.Rows[payment]["PaymentType"], "140B(1)", false))
					{
						// This uses the same one-spare-row growth rule as the return sheet,
						// applied separately to each payment sheet.
						if (paymentRow140B >= checked(this.sprITRUTxPayment_Sheet1.RowCount - 1))
						{
							this.sprITRUTxPayment_Sheet1.RowCount = checked(this.sprITRUTxPayment_Sheet1.RowCount + 1);
						}
						this.sprITRUTxPayment_Sheet1.Cells[(int)paymentRow140B, 0].Text = Conversions.ToString(table.Rows[payment]["Bsrcode"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)paymentRow140B, 1].Text = Conversions.ToString(table.Rows[payment]["Paymdate"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)paymentRow140B, 2].Text = Conversions.ToString(table.Rows[payment]["Challanno"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)paymentRow140B, 3].Text = Conversions.ToString(table.Rows[payment]["Amt"]);
						// The counters are short and incremented in a checked context, so more
						// than 32767 payments of one kind would throw an OverflowException.
						paymentRow140B = checked((short)(paymentRow140B + 1));
					}
					else
					{
						if (paymentRowOther >= checked(this.sprITRUTxPayment2_Sheet1.RowCount - 1))
						{
							this.sprITRUTxPayment2_Sheet1.RowCount = checked(this.sprITRUTxPayment2_Sheet1.RowCount + 1);
						}
						this.sprITRUTxPayment2_Sheet1.Cells[(int)paymentRowOther, 0].Text = Conversions.ToString(table.Rows[payment]["Bsrcode"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)paymentRowOther, 1].Text = Conversions.ToString(table.Rows[payment]["Paymdate"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)paymentRowOther, 2].Text = Conversions.ToString(table.Rows[payment]["Challanno"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)paymentRowOther, 3].Text = Conversions.ToString(table.Rows[payment]["Amt"]);
						paymentRowOther = checked((short)(paymentRowOther + 1));
					}
				}
				// Both Change handlers are called directly with null sender and event args, so
				// they must not depend on either argument.
				this.sprITRUTxPayment_Change(null, null);
				this.sprITRUTxPayment2_Change(null, null);
				// ITRUDep is read again and written into the same cells as the earlier loop, using
				// the same growth rule.
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				int lastDepRow = checked(table.Rows.Count - 1);
				for (int depRow = 0; depRow <= lastDepRow; depRow = checked(depRow + 1))
				{
					if (depRow >= checked(this.sprITRUReturn_Sheet1.RowCount - 1))
					{
						this.sprITRUReturn_Sheet1.RowCount = checked(this.sprITRUReturn_Sheet1.RowCount + 1);
					}
					this.sprITRUReturn_Sheet1.Cells[depRow, 0].Text = table.Rows[depRow]["DepYear"].ToString();
					this.sprITRUReturn_Sheet1.Cells[depRow, 1].Text = table.Rows[depRow]["RevRet"].ToString();
					this.sprITRUReturn_Sheet1.Cells[depRow, 2].Text = table.Rows[depRow]["UpdRet"].ToString();
				}
			}
		}

		/// <summary>
		/// This handler takes the caption text and its measured height from the sending TabControl,
		/// but the selected-tab branch reads TabControl1 and the unselected branch uses the form's
		/// Font.
		/// </summary>
		private void TabControl1_DrawItem1(object sender, DrawItemEventArgs e)
		{
			TabControl tabControl = (TabControl)sender;
			Graphics graphics = e.Graphics;
			string text = tabControl.TabPages[e.Index].Text;
			SizeF sizeF = graphics.MeasureString(text, tabControl.Font);
			// The text is centred vertically within the tab. For example, a tab with top 2 and
			// height 20 and text 14 high gives 2 + (20 - 14) / 2 = 5.
			float textTop = (float)e.Bounds.Top + ((float)e.Bounds.Height - sizeF.Height) / 2f;
			checked
			{
				// Unselected captions start 6 pixels in from the tab's left edge, at the centred
				// top rounded to a whole pixel.
				int textX = e.Bounds.Left + 6;
				int textY = (int)Math.Round((double)textTop);
				// The selected tab is drawn in a new bold copy of TabControl1's font in navy. It
				// is left-aligned and vertically centred across the full tab bounds, so it ignores
				// the offsets computed above.
				if (tabControl.SelectedIndex == e.Index)
				{
					StringFormat stringFormat = new StringFormat();
					stringFormat.Alignment = StringAlignment.Near;
					stringFormat.LineAlignment = StringAlignment.Center;
					e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, new Font(this.TabControl1.Font, FontStyle.Bold), Brushes.Navy, new RectangleF((float)e.Bounds.X, (float)e.Bounds.Y, (float)e.Bounds.Width, (float)e.Bounds.Height), new StringFormat(stringFormat));
				}
				else
				{
					Brush black = Brushes.Black;
					Font font = this.Font;
					graphics.DrawString(text, font, black, (float)textX, (float)textY);
				}
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			// On the last tab nothing happens. For example, with four tabs, index 3 stays
			// selected.
			if (this.TabControl1.SelectedIndex < checked(this.TabControl1.TabCount - 1))
			{
				this.TabControl1.SelectTab(checked(this.TabControl1.SelectedIndex + 1));
			}
		}
	}
}
