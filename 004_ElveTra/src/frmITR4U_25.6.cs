/*
 * Loads a saved updated-return record for the current assessee and assessment year into this form,
 * and handles tab painting and forward navigation. FillITRU reads the main ITRU row into text
 * boxes and combos and turns its boolean flags into a list of reason codes. It then fills the
 * return grid from ITRUDep and splits ITRUTaxDetails rows between two payment grids. Every query
 * is keyed on TPITRMod1.intAssesseeNo and TPITRMod1.strAY, which must be set before the call. When
 * no ITRU row exists, the form is left as it was.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4U_25 : Form
	{
		private void FillITRU()
		{
			// The shared TPITRMod1.strsql holds each query in turn, so its value after this method
			// is the last query built.
			TPITRMod1.strsql = (("Select * from ITRU where AssesseeNo=" +Conversions.ToString(TPITRMod1.intAssesseeNo)) + " and AY='") + TPITRMod1.strAY + "'";
			DataTable x;
			x = Connect.GetTable(TPITRMod1.strsql);
			// k and j count the rows written to the two payment grids, and each grows separately
			// as rows are routed to its grid.
			short k = 0;
			short j = 0;
			short l;
			// Everything below runs only when a saved record exists, so a new assessee keeps
			// whatever the form already shows.
			if (x.Rows.Count > 0)
			{
				lblFillFrom.Text = "Open Saved Data";
				cboITRUITRType.Text = x.Rows[0]["Revretu"].ToString();
				mskITRUpan.Text = x.Rows[0]["Pan"].ToString();
				txtITRUAssesseeName.Text = x.Rows[0]["AssName"].ToString();
				txtITRUAdhaarNo.Text = x.Rows[0]["AdhaarNo"].ToString();
				txtITRUAdhaarId.Text = x.Rows[0]["AadharId"].ToString();
				cboITRUField139.Text = x.Rows[0]["Wfield"].ToString();
				cboITRUAssyr.Text = x.Rows[0]["PreFiledRet"].ToString();
				txtITRUAck.Text = x.Rows[0]["Ackno"].ToString();
				mskITRUDate.Text = x.Rows[0]["OriginalDate"].ToString();
				// The acknowledgement number and original filing date are copied into a second
				// pair of boxes after the ITRU boxes are filled, so both pairs show the same
				// values.
				txtAcknowNo.Text = txtITRUAck.Text;
				txtRetDate.Text = mskITRUDate.Text;
				cboITRUfill139.Text = x.Rows[0]["secthprov"].ToString();
				cboITRUpdatingInc.Text = x.Rows[0]["Itr"].ToString();
				cboITRUTaxcredit.Text = x.Rows[0]["Taxcre"].ToString();
				cboITRUTaxReturn.Text = x.Rows[0]["Updretu"].ToString();
				// Conversion.Val reads the leading numeric part of the text and gives 0 for empty
				// or non-numeric text, so a blank column appears as "0". For example, "12500.50"
				// becomes 12500.5.
				txtITRUSal.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Incsal"].ToString()));
				txtITRUHP.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Inchp"].ToString()));
				txtITRUBP.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["IncBp"].ToString()));
				txtITRUCG.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Inccg"].ToString()));
				txtITRUOS.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Incothe"].ToString()));
				txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["TotaddInc"].ToString()));
				txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Totinc"].ToString()));
				// This total comes from txtTotalIncome on the form, not from the saved row, so it
				// reflects whatever that box holds when this runs.
				txtITRUTotIncPartBTI.Text = txtTotalIncome.Text;
				txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Amtpay"].ToString()));
				txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Amtref"].ToString()));
				txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Amtvalidret"].ToString()));
				txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Refuclaime"].ToString()));
				txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Totrefissue"].ToString()));
				txtITRU234F.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Retofinc"].ToString()));
				txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Regasstax"].ToString()));
				txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Refuissue"].ToString()));
				txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Refunotissue"].ToString()));
				txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Addinc"].ToString()));
				txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Netmt"].ToString()));
				txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Taxpaid"].ToString()));
				txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(x.Rows[0]["Relief89"].ToString()));
				// Setting RowCount to 0 and then 5 clears earlier reason entries before the new
				// ones are written.
				sprITRUReasons_Sheet1.RowCount = 0;
				sprITRUReasons_Sheet1.RowCount = 5;
				// The field i is the next free row in the reasons grid. Each true flag writes its
				// code there and moves i down, so the codes pack into consecutive rows. For
				// example, if only IncnotRep and RedTaxcredit are true, row 0 gets 2 and row 1
				// gets 6.
				i = 0;
				// This is a case-sensitive match against "True", which is how a boolean column
				// prints through ToString.
				if (Operators.CompareString(x.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
					i = checked(i + 1);
				}

				if (Operators.CompareString(x.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
					i = checked(i + 1);
				}
				if (Operators.CompareString(x.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
					i = checked(i + 1);
				}
				// A positive saved 234B interest is added to the value already in the box rather
				// than replacing it. For example, an existing 300 plus a saved 200 shows 500.
				if (Conversion.Val(x.Rows[0]["IntUS234B"].ToString()) > 0)
				{
					txtInterest234B.Text = Conversions.ToString(Conversion.Val(txtInterest234B.Text) + Conversion.Val(x.Rows[0]["IntUS234B"].ToString()));
				}
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
				x = new DataTable();
				x = Connect.GetTable(TPITRMod1.strsql);
				int nRow;
				int nRows;
				nRows = checked(x.Rows.Count - 1);
				for (nRow = 0; nRow <= nRows; nRow = checked(nRow + 1))
				{
					// The grid grows by one row whenever the write position reaches its last row,
					// so there is always a spare blank row below the data. For example, with
					// RowCount 3, writing row 2 raises RowCount to 4.
					if (nRow >= checked(sprITRUReturn_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet = sprITRUReturn_Sheet1;
						sheet.RowCount = checked(sheet.RowCount + 1);
					}
					sprITRUReturn_Sheet1.Cells[nRow, 0].Text = Conversions.ToString(x.Rows[nRow]["DepYear"]);
					sprITRUReturn_Sheet1.Cells[nRow, 1].Text = Conversions.ToString(x.Rows[nRow]["RevRet"]);
					sprITRUReturn_Sheet1.Cells[nRow, 2].Text = Conversions.ToString(x.Rows[nRow]["UpdRet"]);
				}

				TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
				x = new DataTable();
				x = Connect.GetTable(TPITRMod1.strsql);
				nRows = checked(x.Rows.Count - 1);
				for (nRow = 0; nRow <= nRows; nRow = checked(nRow + 1))
				{
					// Rows whose PaymentType is exactly "140B(1)" go to the first payment grid at
					// row k. Every other row goes to the second grid at row j.
					if (Operators.ConditionalCompareObjectEqual(x.Rows[nRow]["PaymentType"], "140B(1)", false) == true)
					{
						if (k >= checked(sprITRUTxPayment_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView sheet = sprITRUTxPayment_Sheet1;
							sheet.RowCount = checked(sheet.RowCount + 1);
						}
						sprITRUTxPayment_Sheet1.Cells[(int)k, 0].Text = Conversions.ToString(x.Rows[nRow]["Bsrcode"]);
						sprITRUTxPayment_Sheet1.Cells[(int)k, 1].Text = Conversions.ToString(x.Rows[nRow]["Paymdate"]);
						sprITRUTxPayment_Sheet1.Cells[(int)k, 2].Text = Conversions.ToString(x.Rows[nRow]["Challanno"]);
						sprITRUTxPayment_Sheet1.Cells[(int)k, 3].Text = Conversions.ToString(x.Rows[nRow]["Amt"]);
						k = (short)checked(k + 1);
					}
					else
					{
						if (j >= checked(sprITRUTxPayment2_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView sheet = sprITRUTxPayment2_Sheet1;
							sheet.RowCount = checked(sheet.RowCount + 1);
						}
						sprITRUTxPayment2_Sheet1.Cells[(int)j, 0].Text = Conversions.ToString(x.Rows[nRow]["Bsrcode"]);
						sprITRUTxPayment2_Sheet1.Cells[(int)j, 1].Text = Conversions.ToString(x.Rows[nRow]["Paymdate"]);
						sprITRUTxPayment2_Sheet1.Cells[(int)j, 2].Text = Conversions.ToString(x.Rows[nRow]["Challanno"]);
						sprITRUTxPayment2_Sheet1.Cells[(int)j, 3].Text = Conversions.ToString(x.Rows[nRow]["Amt"]);
						j = (short)checked(j + 1);
					}
				}
				// Both grids' change handlers are called directly with null sender and arguments,
				// only after every payment row has been written.
				sprITRUTxPayment_Change(null, null);
				sprITRUTxPayment2_Change(null, null);
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
				x = new DataTable();
				x = Connect.GetTable(TPITRMod1.strsql);
				nRows = checked(x.Rows.Count - 1);
				// This pass writes the ITRUDep rows into the same return grid cells, using the
				// same grow-by-one rule.
				for (l = 0; l <= nRows; l = (short)checked(l + 1))
				{
					if ((int)l >= checked(sprITRUReturn_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet = sprITRUReturn_Sheet1;
						sheet.RowCount = checked(sheet.RowCount + 1);
					}
					sprITRUReturn_Sheet1.Cells[(int)l, 0].Text = x.Rows[(int)l]["DepYear"].ToString();
					sprITRUReturn_Sheet1.Cells[(int)l, 1].Text = x.Rows[(int)l]["RevRet"].ToString();
					sprITRUReturn_Sheet1.Cells[(int)l, 2].Text = x.Rows[(int)l]["UpdRet"].ToString();
				}
			}
		}

		/// <summary>
		/// Owner-draw handler for the tab headers. The selected tab is drawn in bold navy using
		/// TabControl1's font, while other tabs use the form's font in black.
		/// </summary>
		private void TabControl1_DrawItem1(object sender, System.Windows.Forms.DrawItemEventArgs e)
		{
			System.Drawing.Graphics g;
			string s;
			int l;
			int t;
			System.Drawing.SizeF sh;
			TabControl tbc = (System.Windows.Forms.TabControl)sender;
			g = e.Graphics;
			s = tbc.TabPages[e.Index].Text;
			sh = g.MeasureString(s, tbc.Font);
			// Unselected labels start 6 pixels in from the tab's left edge.
			l = checked(e.Bounds.Left + 6);
			// The top offset centres the measured text vertically. For example, bounds top 2,
			// height 20 and text height 14 give t = 2 + (20 - 14) / 2 = 5.
			t = checked(Convert.ToInt32(Math.Round(e.Bounds.Top + (e.Bounds.Height - sh.Height) / 2F)));
			if (tbc.SelectedIndex == e.Index)
			{
				// The selected tab is laid out by StringFormat within e.Bounds, with near
				// horizontal alignment and centred vertical alignment, instead of the manual l and
				// t used below.
				System.Drawing.StringFormat strFmt = new System.Drawing.StringFormat();
				strFmt.Alignment = System.Drawing.StringAlignment.Near;
				strFmt.LineAlignment = System.Drawing.StringAlignment.Center;
				System.Drawing.Font f = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
				e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, f,
					System.Drawing.Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(strFmt));
			}
			else
			{
				g.DrawString(s, this.Font, System.Drawing.Brushes.Black, l, t);
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			// Moves to the next tab only if one exists. With TabCount 4 and SelectedIndex 3, the
			// test 3 < 3 fails and nothing happens.
			if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
			}
		}
	}
}
