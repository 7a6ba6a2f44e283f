/*
 * Handles grid and text-box events on the ITR form. Clicking a grid records it in the shared
 * TPITRMod1.activeSpread, and the Delete Row menu then deletes rows from that grid and reruns the
 * matching change handler to redo its totals. Other handlers keep totals current by summing grid
 * columns or text boxes with Val, add a row to some grids when the user advances forward, and
 * enlarge or shrink some grids as focus enters and leaves. The Save button writes balance-sheet
 * and profit-and-loss data through clsSaveData, then replaces the FinAmountDetails rows for the
 * assessee and year with rows built from the form's PL tables.
 */
namespace ElveTra
{
	public partial class frmITR5_25 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Deletes rows from whichever grid was last clicked, then reruns that grid's change
		/// handler so its totals reflect the removal. TPITRMod1.activeSpread must already be set,
		/// which the MouseDown handlers below do. Each handler is called with a null sender and
		/// null event args, so none of them may read either argument.
		/// </summary>
		private void DeleteRowToolStripMenuItem_Click(object sender, global::System.EventArgs e)
		{
			// Passing false for text compare makes every name match exact, case included. When the
			// active grid is sprHouseProperty, nothing is deleted and nothing is recalculated.
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
			{
				// DeleteRows runs before the recalculation, so the change handler sums only the
				// rows that remain.
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
				// sprCGDeduct loses its rows but gets no handler call. A grid whose name matches
				// none of the branches below, such as sprCG112A or sprValidation, likewise only
				// loses rows.
				if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduct", false) != 0)
				{
					if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
					{
						this.sprOSOther_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDTAA", false) == 0)
					{
						this.sprOS2_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduction", false) == 0)
					{
						this.sprDeduction_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GA", false) == 0)
					{
						this.spr80GA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GB", false) == 0)
					{
						this.spr80GB_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GC", false) == 0)
					{
						this.spr80GC_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GD", false) == 0)
					{
						this.spr80GD_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprIncChargebleIT3", false) == 0)
					{
						this.sprIncChargebleIT3_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAdvanceTax", false) == 0)
					{
						this.sprAdvanceTax_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS16A", false) == 0)
					{
						this.sprTDS16A_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS26QB", false) == 0)
					{
						this.sprTDS26QB_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTCS", false) == 0)
					{
						this.sprTCS_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
					{
						this.sprITR2SchdTR_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOS2", false) == 0)
					{
						this.sprOS2_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchUD", false) == 0)
					{
						this.sprSchUD_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", false) == 0)
					{
						this.sprITRDetails_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSch10AA", false) == 0)
					{
						this.sprSch10AA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprMemberInfo", false) == 0)
					{
						this.sprMemberInfo_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprPTI", false) == 0)
					{
						this.sprPTI_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGA", false) == 0)
					{
						this.spr80GGA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80RA", false) == 0)
					{
						this.spr80RA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54D", false) == 0)
					{
						this.sprCGDeduction54D_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54EC", false) == 0)
					{
						this.sprCGDeduction54EC_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54G", false) == 0)
					{
						this.sprCGDeduction54G_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSSI", false) == 0)
					{
						this.sprOSSI_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchICDS", false) == 0)
					{
						this.sprSchICDS_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80P", false) == 0)
					{
						this.spr80P_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprVDA", false) == 0)
					{
						this.sprVDA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGC", false) == 0)
					{
						this.spr80GGC_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprsch80LA", false) == 0)
					{
						this.sprsch80LA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "spr115TDPaymentDetails", false) == 0)
					{
						this.spr115TDPaymentDetails_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprEmtDTAA", false) == 0)
					{
						this.sprEmtDTAA_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOtherExemptDetails", false) == 0)
					{
						this.sprExempt_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSTCG4", false) == 0)
					{
						this.sprSTCG4_Change(null, null);
					}
					else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduct9", false) == 0)
					{
						this.sprDeduct9_Change(null, null);
					}
				}
			}
		}

		/// <summary>
		/// Each MouseDown handler in this run records its own grid as TPITRMod1.activeSpread, and
		/// the last grid clicked wins. That shared field is the only link between a click and
		/// DeleteRowToolStripMenuItem_Click, so Delete Row acts on whatever grid the field holds at
		/// that moment.
		/// </summary>
		private void sprITRDetails_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRDetails;
		}

		private void sprCGDeduction54D_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54D;
		}

		private void sprCGDeduction54EC_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54EC;
		}

		private void sprCGDeduction54G_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54G;
		}

		/// <summary>
		/// sprCGDeduction54GA is not among the names tested in DeleteRowToolStripMenuItem_Click, so
		/// deleting rows here triggers no recalculation. The same holds for sprSetOffCY,
		/// sprCurrYearSetoff and sprBfCfLosses.
		/// </summary>
		private void sprCGDeduction54GA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54GA;
		}

		private void sprCGSetOffLOsses_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGSetOffLOsses;
		}

		private void sprSetOffCY_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSetOffCY;
		}

		/// <summary>
		/// sprOSOther, sprOSSI, spr80RA and spr80P do have matching branches in
		/// DeleteRowToolStripMenuItem_Click, so Delete Row on these grids also reruns their change
		/// handler.
		/// </summary>
		private void sprOSOther_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOSOther;
		}

		private void sprOSSI_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOSSI;
		}

		private void sprCurrYearSetoff_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCurrYearSetoff;
		}

		private void sprSetoffBfLosses_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSetoffBfLosses;
		}

		private void sprBfCfLosses_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprBfCfLosses;
		}

		private void spr80RA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80RA;
		}

		private void spr80P_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80P;
		}

		private void sprSchAMTC_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchAMTC;
		}

		private void sprSchIFPartenerDetail_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchIFPartenerDetail;
		}

		private void sprEIagri_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprEIagri;
		}

		private void sprOtherExemptDetails_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOtherExemptDetails;
		}

		private void sprEmtDTAA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprEmtDTAA;
		}

		private void sprSchITR2FA2_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FA2;
		}

		private void sprSchITR2FA3_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FA3;
		}

		private void sprSchITR2FA4_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FA4;
		}

		private void sprCG112A_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG112A;
		}

		private void sprCG115AD_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG115AD;
		}

		private void sprValidation_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprValidation;
		}

		private void sprUnlisted_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprUnlisted;
		}

		private void sprAuditReport_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprAuditReport;
		}

		private void sprGST_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprGST;
		}

		private void sprBankForeign_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprBankForeign;
		}

		private void sprOSAccruDtls_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOSAccruDtls;
		}

		/// <summary>
		/// Rebuilds both partner totals from scratch on every change rather than adjusting by the
		/// edited cell. Edits and row deletions anywhere in the grid are therefore reflected the
		/// same way.
		/// </summary>
		private void sprSchIFPartenerDetail_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Both boxes are reset to "0" first because the loop below adds onto whatever text
			// each box already holds.
			this.txtTotalAmtOfShare.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			this.txtCapitalBalance.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			// This is the last row index to sum. With no non-empty rows it is -1, the loop does
			// not run, and both totals stay "0".
			int num = checked(this.sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
			// The counter is the form field i, not a local, so its value is shared with any other
			// code on the form that uses i.
			this.i = 0;
			while (this.i <= num)
			{
				// Column 5 adds to the share total and column 6 to the capital balance. Val reads
				// leading digits and gives 0 for blank text or text with no leading number.
				// Example: column 5 values 1000 and 2500 give "3500", and a cell reading "12abc"
				// adds 12.
				this.txtTotalAmtOfShare.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalAmtOfShare.Text) + global::Microsoft.VisualBasic.Conversion.Val(global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprSchIFPartenerDetail_Sheet1.Cells[this.i, 5].Value)));
				this.txtCapitalBalance.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtCapitalBalance.Text) + global::Microsoft.VisualBasic.Conversion.Val(global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprSchIFPartenerDetail_Sheet1.Cells[this.i, 6].Value)));
				checked
				{
					this.i++;
				}
			}
		}

		/// <summary>
		/// When the Advance event reports a forward move (AdvanceNext), one row is appended so
		/// entry can continue; a backward advance changes nothing. The checked block makes a
		/// RowCount overflow throw instead of wrapping.
		/// </summary>
		private void sprAuditReport_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					this.sprAuditReport_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// Focus entering the grid enlarges it through MaximiseSpread, and leaving restores it
		/// through MinimisedSprad. Each Enter handler in this group has a matching Leave handler
		/// for the same grid, so the grid is shrunk again once focus moves on.
		/// </summary>
		private void spr80GGA_Enter(object sender, global::System.EventArgs e)
		{
			this.MaximiseSpread(this.spr80GGA);
		}

		private void spr80GGA_Leave(object sender, global::System.EventArgs e)
		{
			this.MinimisedSprad(this.spr80GGA);
		}

		/// <summary>
		/// Same forward-advance row append as sprAuditReport_Advance, applied to spr80RA's sheet.
		/// </summary>
		private void spr80RA_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					this.spr80RA_Sheet1.RowCount++;
				}
			}
		}

		private void sprsch80LA_Enter(object sender, global::System.EventArgs e)
		{
			this.MaximiseSpread(this.sprsch80LA);
		}

		private void sprsch80LA_Leave(object sender, global::System.EventArgs e)
		{
			this.MinimisedSprad(this.sprsch80LA);
		}

		private void sprSch80IAC_Enter(object sender, global::System.EventArgs e)
		{
			this.MaximiseSpread(this.sprSch80IAC);
		}

		private void sprSch80IAC_Leave(object sender, global::System.EventArgs e)
		{
			this.MinimisedSprad(this.sprSch80IAC);
		}

		private void spr80GGC_Enter(object sender, global::System.EventArgs e)
		{
			this.MaximiseSpread(this.spr80GGC);
		}

		private void spr80GGC_Leave(object sender, global::System.EventArgs e)
		{
			this.MinimisedSprad(this.spr80GGC);
		}

		private void spr80RA_Enter(object sender, global::System.EventArgs e)
		{
			this.MaximiseSpread(this.spr80RA);
		}

		private void spr80RA_Leave(object sender, global::System.EventArgs e)
		{
			this.MinimisedSprad(this.spr80RA);
		}

		private void sprDeduct9_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			// Text without a hyphen stays as chosen, and column 3 is left untouched. The Contains
			// check also guarantees that Split returns at least two pieces, so index 1 below
			// exists.
			if (this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				// The full text is kept in text before column 2 is overwritten, because column 3
				// is filled from the same original string.
				text = this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
				// Split cuts at every hyphen: the trimmed first piece stays in column 2 and the
				// trimmed second piece goes to column 3. Example: "A - B" gives "A" and "B", while
				// "A-B-C" gives "A" and "B" and drops "C".
				this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
				this.sprDeduct9_Sheet1.Cells[e.Row, 3].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchdFSI_EditChange(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Sets column 7 to whichever of columns 5 and 6 is numerically smaller by Val, copying
			// that cell's original value rather than the parsed number. On a tie, column 6 is
			// taken. Example: 500 in column 5 and 300 in column 6 puts 300 in column 7.
			this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(global::Microsoft.VisualBasic.Interaction.IIf((global::Microsoft.VisualBasic.Conversion.Val(global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < global::Microsoft.VisualBasic.Conversion.Val(global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value))), global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), global::System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
		}

		/// <summary>
		/// Asks for confirmation and stops on any answer but Yes. It then saves the balance sheet,
		/// then profit and loss, through clsSaveData, and finally rewrites FinAmountDetails from
		/// the form's PL tables.
		/// </summary>
		private void btnSavePL_Click(object sender, global::System.EventArgs e)
		{
			if (global::System.Windows.Forms.MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", global::System.Windows.Forms.MessageBoxButtons.YesNo) != global::System.Windows.Forms.DialogResult.Yes)
			{
				return;
			}
			clsSaveData clsSaveData = new clsSaveData();
			// clsSaveData receives the assessee number as text, while SavePL_BS_DetailsinFin
			// receives it as a number.
			clsSaveData.SaveBSFirm25(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo));
			clsSaveData.SavePLFirm25(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo));
			this.SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
		}

		/// <summary>
		/// Replaces all FinAmountDetails rows for one assessee and TPITRMod1.strFY. It deletes
		/// them, loads the now-empty set to get a DataTable with the table's columns, and appends
		/// one row per line of the PL DataTables. It then hands the table back together with the
		/// same select text.
		/// </summary>
		private void SavePL_BS_DetailsinFin(long intFinAss)
		{
			// Single quotes in the year are doubled so the value can sit inside the quoted SQL
			// literal. The assessee number is a long and is inserted as plain digits.
			TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " And FY='" + global::Microsoft.VisualBasic.Strings.Replace(TPITRMod1.strFY, "'", "''", 1, -1, global::Microsoft.VisualBasic.CompareMethod.Binary) + "'";
			global::ElveTra.Connect.RunSql(TPITRMod1.strsql);
			// After the delete, this select returns no rows for the key, so table serves only as
			// an empty frame with FinAmountDetails' columns. The text stays in TPITRMod1.strsql
			// and is reused at the end, so nothing in between may assign strsql.
			TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + global::Microsoft.VisualBasic.Strings.Replace(TPITRMod1.strFY, "'", "''", 1, -1, global::Microsoft.VisualBasic.CompareMethod.Binary) + "'";
			global::System.Data.DataTable table = global::ElveTra.Connect.GetTable(TPITRMod1.strsql);
			// Each source row becomes one PL row. Its Description code is mapped to a readable
			// Header by GetHeaderText, Col1 goes to Discription and Col2 to Amount, and
			// BusinessName is left empty. With an empty source table the bound is -1 and nothing
			// is added.
			int num = checked(this.dtPL_AOI.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = this.GetHeaderText(this.dtPL_AOI.Rows[i]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = this.dtPL_AOI.Rows[i]["Col1"].ToString();
				dataRow["Amount"] = this.dtPL_AOI.Rows[i]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			// The other-expenses table uses the same mapping. The sections are appended to table
			// in the fixed order written here.
			int num4 = checked(this.dtPL_OthEx.Rows.Count - 1);
			for (int i = 0; i <= num4; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = this.GetHeaderText(this.dtPL_OthEx.Rows[i]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = this.dtPL_OthEx.Rows[i]["Col1"].ToString();
				dataRow["Amount"] = this.dtPL_OthEx.Rows[i]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num6 = checked(this.dtPL_BadD.Rows.Count - 1);
			for (int i = 0; i <= num6; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = this.GetHeaderText(this.dtPL_BadD.Rows[i]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = this.dtPL_BadD.Rows[i]["Col1"].ToString();
				dataRow["Amount"] = this.dtPL_BadD.Rows[i]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num8 = checked(this.dtPL_OthBadD.Rows.Count - 1);
			for (int i = 0; i <= num8; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["AY"] = TPITRMod1.strFY;
				dataRow["Description"] = "PLBaddbts";
				dataRow["Col1"] = this.dtPL_OthBadD.Rows[i]["Col1"].ToString();
				dataRow["Col2"] = this.dtPL_OthBadD.Rows[i]["Col2"].ToString();
				dataRow["Col3"] = this.dtPL_OthBadD.Rows[i]["Col3"].ToString();
				dataRow["Col4"] = this.dtPL_OthBadD.Rows[i]["Col4"].ToString();
				dataRow["Col5"] = this.dtPL_OthBadD.Rows[i]["Col5"].ToString();
				dataRow["Col6"] = this.dtPL_OthBadD.Rows[i]["Col6"].ToString();
				dataRow["Col7"] = this.dtPL_OthBadD.Rows[i]["Col7"].ToString();
				dataRow["Col8"] = this.dtPL_OthBadD.Rows[i]["Col8"].ToString();
				dataRow["Col9"] = this.dtPL_OthBadD.Rows[i]["Col9"].ToString();
				dataRow["Col10"] = this.dtPL_OthBadD.Rows[i]["Col10"].ToString();
				dataRow["ITRType"] = "";
				table.Rows.Add(dataRow);
			}
			// The two trading sections follow with the same Header, Discription and Amount
			// mapping, still under AccountType "PL".
			int num10 = checked(this.dtPL_TR_OOR.Rows.Count - 1);
			for (int i = 0; i <= num10; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = this.GetHeaderText(this.dtPL_TR_OOR.Rows[i]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = this.dtPL_TR_OOR.Rows[i]["Col1"].ToString();
				dataRow["Amount"] = this.dtPL_TR_OOR.Rows[i]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num12 = checked(this.dtPL_TR_ODE.Rows.Count - 1);
			for (int i = 0; i <= num12; i = checked(i + 1))
			{
				global::System.Data.DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = this.GetHeaderText(this.dtPL_TR_ODE.Rows[i]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = this.dtPL_TR_ODE.Rows[i]["Col1"].ToString();
				dataRow["Amount"] = this.dtPL_TR_ODE.Rows[i]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			// All appended rows are passed in one call with the select text that produced table.
			// If an earlier step throws, the delete above has already run.
			global::ElveTra.Connect.UpdateDataSet(TPITRMod1.strsql, table);
		}

		/// <summary>
		/// Maps a PL section code to its display heading. A code matching none of the branches
		/// comes back unchanged, and matching is exact and case-sensitive. Example: "PL_BadD"
		/// returns "Bad debts-PL Account", and "XYZ" returns "XYZ".
		/// </summary>
		public string GetHeaderText(string Header)
		{
			// The original code is kept in text because Header is reassigned inside the branches
			// and can no longer be compared.
			string text = Header;
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_AOI", false) != 0)
			{
				if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_OthEx", false) == 0)
				{
					Header = "Other Expences-PL Account";
				}
				else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_BadD", false) == 0)
				{
					Header = "Bad debts-PL Account";
				}
				else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_OthBadD", false) == 0)
				{
					Header = "PLBaddbts";
				}
				else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_TR_OOR", false) == 0)
				{
					Header = "Other operating revenues-Trading";
				}
				else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "PL_TR_ODE", false) == 0)
				{
					Header = "Other direct expenses-Trading";
				}
			}
			else
			{
				Header = "Any other income-PL Account";
			}
			return Header;
		}

		private void txtINDSRTL_JK_TextChanged(object sender, global::System.EventArgs e)
		{
			// Totals schedule 80-IB as the sum of five boxes read with Val, so an empty box counts
			// as 0. Example: 100, empty, 250, 0 and 50 give "400". This handler recomputes when
			// txtINDSRTL_JK changes.
			this.txtTotSchedule80_IB.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_JK.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtCOMM_PROD.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtHOUSING_PROJECT.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtFRIUTS_VEGTBLE.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtSTOR_TRANS.Text));
		}

		private void txtINDSTRL_SIKKIM_TextChanged(object sender, global::System.EventArgs e)
		{
			// Totals schedule 80-IC. One of its four inputs is txtTotDeductInNorthEast, which
			// txtINDSRTL_ASSAM_TextChanged fills, so that subtotal has to be current before this
			// sum is right.
			this.txtTotSchedule80_IC.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSTRL_SIKKIM.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_HP.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_UTTARANCHAL.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtTotDeductInNorthEast.Text));
		}

		private void txtINDSRTL_ASSAM_TextChanged(object sender, global::System.EventArgs e)
		{
			// Sums the seven north-east state boxes into the subtotal that
			// txtINDSTRL_SIKKIM_TextChanged reads.
			this.txtTotDeductInNorthEast.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_ASSAM.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_ARUNPRADESH.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_MANIPUR.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_MIZORAM.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_MEGHALAYA.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_NAGALND.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtINDSRTL_TRIPURA.Text));
		}

		private void txtDeductClaimSec6A_TextChanged(object sender, global::System.EventArgs e)
		{
			// Sums three deduction boxes into txtAMTTotal, which txtTotalIncItem13_TextChanged
			// then adds to the item 13 income.
			this.txtAMTTotal.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtDeductClaimSec6A.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtDeductClaimSec10AA.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtDeductClaimSec35AD.Text));
		}

		private void txtTotalIncItem13_TextChanged(object sender, global::System.EventArgs e)
		{
			// The adjusted figure is item 13 plus txtAMTTotal, so it is right only after
			// txtAMTTotal has been recomputed. Example: 500000 and 20000 give "520000".
			this.txtAdjustedUnderSec115JC.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(this.txtTotalIncItem13.Text) + global::Microsoft.VisualBasic.Conversion.Val(this.txtAMTTotal.Text));
		}
	}
}
