/*
 * Copies the foreign-source income and tax-relief schedules from a parsed return object into the
 * form's two spreadsheet grids and its summary controls. ImportScheduleFSI_TR first writes one FSI
 * grid row for each income head present in each foreign entry. It then writes one TR grid row per
 * relief entry and fills the relief totals, flag and assessment-year fields. Both grids grow on
 * demand as their row counters pass the current size, and the method ends by calling the TR grid's
 * change handler, so that handler runs on the freshly loaded rows.
 */
using global::System;
using global::System.Collections;
using global::System.ComponentModel;
using global::System.Diagnostics;
using global::System.Diagnostics.CodeAnalysis;
using global::System.Drawing;
using global::System.IO;
using global::System.Runtime.CompilerServices;
using global::System.Windows.Forms;
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Newtonsoft.Json;
using global::System.Threading;
using global::FarPoint.Win.Spread;
using global::FarPoint.Win.Spread.Model;
using global::System.Collections.Generic;
using global::System.Linq;
using global::BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{

		/// <summary>
		/// objJSon is passed by reference but only read here. A missing section is skipped rather
		/// than cleared, so grid rows and controls that are not written keep whatever they held
		/// before.
		/// </summary>
		private void ImportScheduleFSI_TR(ref ITR2U_25MainJson objJSon)
		{
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFSI))
			{
				// num is the next FSI grid row to write. It advances once per income head written,
				// not once per foreign entry, so an entry with only salary and other-sources
				// income fills two rows and moves num from 0 to 2.
				short num = 0;
				foreach (ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson current in objJSon.ITR.ITR2.ScheduleFSI.ScheduleFSIDtls)
				{
					// This check compares num with the TR grid, not the FSI grid, and adds five TR
					// rows at a time; FSI rows are added separately inside each income block.
					if (num >= this.sprITR2SchdTR_Sheet1.RowCount)
					{
						checked
						{
							this.sprITR2SchdTR_Sheet1.RowCount += 5;
						}
					}
					// Country, code and TIN are read once and repeated on every row that this
					// entry produces.
					string countryName = current.CountryName;
					string countryCodeExcludingIndia = current.CountryCodeExcludingIndia;
					string taxIdentificationNo = current.TaxIdentificationNo;
					if (!Information.IsNothing(current.IncFromSal))
					{
						// Growing when num reaches RowCount - 1 keeps one blank row below the last
						// written row. With RowCount 3 and num 2, RowCount becomes 4, row 2 is
						// filled and row 3 stays empty.
						if (num >= checked(this.sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							checked
							{
								this.sprITR2SchdFSI_Sheet1.RowCount++;
							}
						}
						this.sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						// Column 3 holds the income-head label, columns 4 to 7 hold the four
						// amounts as text, and column 8 holds the DTAA relief string unchanged.
						this.sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Salary";
						this.sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.IncFromSal.IncFrmOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(current.IncFromSal.TaxPaidOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(current.IncFromSal.TaxPayableinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(current.IncFromSal.TaxReliefinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = current.IncFromSal.DTAAReliefUs90or90A;
						// Because of checked, the short counter throws OverflowException past
						// 32767 instead of wrapping to a negative row index.
						checked
						{
							num = (short)(num + 1);
						}
					}
					// The house property, capital gain and other sources blocks repeat the salary
					// block with only the label and source object changed, and they run in this
					// fixed order.
					if (!Information.IsNothing(current.IncFromHP))
					{
						if (num >= checked(this.sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							checked
							{
								this.sprITR2SchdFSI_Sheet1.RowCount++;
							}
						}
						this.sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "House Property";
						this.sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.IncFromHP.IncFrmOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(current.IncFromHP.TaxPaidOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(current.IncFromHP.TaxPayableinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(current.IncFromHP.TaxReliefinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = current.IncFromHP.DTAAReliefUs90or90A;
						checked
						{
							num = (short)(num + 1);
						}
					}
					if (!Information.IsNothing(current.IncCapGain))
					{
						if (num >= checked(this.sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							checked
							{
								this.sprITR2SchdFSI_Sheet1.RowCount++;
							}
						}
						this.sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Capital Gain";
						this.sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.IncCapGain.IncFrmOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(current.IncCapGain.TaxPaidOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(current.IncCapGain.TaxPayableinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(current.IncCapGain.TaxReliefinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = current.IncCapGain.DTAAReliefUs90or90A;
						checked
						{
							num = (short)(num + 1);
						}
					}
					if (!Information.IsNothing(current.IncOthSrc))
					{
						if (num >= checked(this.sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							checked
							{
								this.sprITR2SchdFSI_Sheet1.RowCount++;
							}
						}
						this.sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						this.sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Other Sources";
						this.sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.IncOthSrc.IncFrmOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(current.IncOthSrc.TaxPaidOutsideInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(current.IncOthSrc.TaxPayableinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(current.IncOthSrc.TaxReliefinInd);
						this.sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = current.IncOthSrc.DTAAReliefUs90or90A;
						checked
						{
							num = (short)(num + 1);
						}
					}
				}
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1))
			{
				// num2 counts TR grid rows separately from num and starts again at row 0.
				short num2 = 0;
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR))
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson current2 in objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR)
					{
						// Unlike the FSI grid, the TR grid grows by one row only when num2 reaches
						// RowCount, so no spare blank row is kept.
						if (num2 >= this.sprITR2SchdTR_Sheet1.RowCount)
						{
							checked
							{
								this.sprITR2SchdTR_Sheet1.RowCount++;
							}
						}
						this.sprITR2SchdTR_Sheet1.Cells[num2, 0].Text = current2.CountryName;
						this.sprITR2SchdTR_Sheet1.Cells[num2, 1].Text = current2.CountryCodeExcludingIndia;
						this.sprITR2SchdTR_Sheet1.Cells[num2, 2].Text = current2.TaxIdentificationNo;
						this.sprITR2SchdTR_Sheet1.Cells[num2, 3].Text = Conversions.ToString(current2.TaxPaidOutsideIndia);
						this.sprITR2SchdTR_Sheet1.Cells[num2, 4].Text = Conversions.ToString(current2.TaxReliefOutsideIndia);
						this.sprITR2SchdTR_Sheet1.Cells[num2, 5].Text = current2.ReliefClaimedUsSection;
						checked
						{
							num2 = (short)(num2 + 1);
						}
					}
				}
				// The totals, flag and assessment year are read from ScheduleTR1 itself, so they
				// are filled even when its ScheduleTR list is null.
				this.txtTotTaxOnFSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia);
				this.txtTotIncDTAAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
				this.txtTotIncDTANotAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
				this.cboTR.Text = objJSon.ITR.ITR2.ScheduleTR1.TaxPaidOutsideIndFlg;
				this.txtTotalTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.AmtTaxRefunded);
				this.txtTaxReliefAY.Text = objJSon.ITR.ITR2.ScheduleTR1.AssmtYrTaxRelief;
			}
			// Calls the TR grid's change handler with a new plain object as sender and cell (0,0)
			// as the changed cell. This happens whether or not either schedule was present, so the
			// handler always runs on the grid as this import left it.
			this.sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(this.sprITR2SchdTR), 0, 0));
		}
	}
}
