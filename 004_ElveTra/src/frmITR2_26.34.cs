/*
 * Handles part of the ITR-2 form: the grid events, the shared detail grid, and the Word report
 * with its Schedule VI-A and exempt-income section. FillITRDetails fills three DataTables from
 * IT_TablePrint, either with the assessee's saved rows or with the year's rows for AssesseeNo
 * '-1'. ITRDetailsSheet sets up the sprITRDetails columns for the current ITRDetailsTag and then
 * calls ITRDetailsLoad, which copies the matching DataTable into the grid. WordPrintBySyncfusion
 * opens the ITR2-26 template and passes one navigator, one document and a bold 9pt format through
 * a fixed series of section writers. It then saves the result under the PAN and assessment year,
 * and either converts it to PDF or opens it.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// When AdvanceNext is true, meaning the user moves forward past the grid's last cell, the
		/// sheet grows by one row so entry can go on. Moving backward changes nothing. The checked
		/// block makes an int overflow throw instead of wrapping.
		/// </summary>
		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView rowCount = this.sprTenantDetails_Sheet1;
				SheetView refobj0 = rowCount;
				int refparam0 = refobj0.RowCount;
				rowCount.RowCount = checked(refparam0 + 1);
			}
		}

		/// <summary>
		/// Tests column 0 of the edited row, whichever combo column changed. A value equal to "AE"
		/// (an object comparison, case-sensitive) puts fixed texts into columns 2 and 3; any other
		/// value leaves the row unchanged.
		/// </summary>
		private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
			{
				this.sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
				this.sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
			}
		}

		/// <summary>
		/// Same rule as the 112A grid, applied to the 115AD sheet: "AE" in column 0 sets fixed
		/// texts in columns 2 and 3 of that row.
		/// </summary>
		private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
			{
				this.sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
				this.sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
			}
		}

		/// <summary>
		/// Enter and Leave pair up, so the grid is enlarged while it has focus and shrunk again
		/// when focus moves away.
		/// </summary>
		private void sprImmovableAsset_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprImmovableAsset);
		}

		private void sprImmovableAsset_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprImmovableAsset);
		}

		/// <summary>
		/// Adds one row on a forward advance past the last cell, as the tenant grid does.
		/// </summary>
		private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView rowCount = this.sprImmovableAsset_Sheet1;
				SheetView refobj0 = rowCount;
				int refparam0 = refobj0.RowCount;
				rowCount.RowCount = checked(refparam0 + 1);
			}
		}

		/// <summary>
		/// A mouse press stores this grid in the module's activeSpread, so shared module code that
		/// acts on the active grid targets it.
		/// </summary>
		private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprImmovableAsset;
		}

		/// <summary>
		/// Only the exact, case-sensitive mode "Saved" loads the assessee's rows. That branch fills
		/// dtSal_89A and dtLTCG_Improve but not dtESOP, so dtESOP keeps whatever it held before.
		/// Each table is filtered by AssesseeNo, AY, ITRType 'ITR-2' and a Description value.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			if (Operators.CompareString(strMode, "Saved", false) == 0)
			{
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='Sal_89A'";
				this.dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='LTCG_ImproveIndex'";
				this.dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
				return;
			}
			// Any other mode reads every ITR-2 row for AssesseeNo '-1' in the year, with no
			// Description filter. Each table then gets its own DataTable.Copy, so later edits to
			// one table do not show in the others.
			TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2'";
			this.dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
			this.dtLTCG_Improve = this.dtSal_89A.Copy();
			this.dtESOP = this.dtSal_89A.Copy();
		}

		/// <summary>
		/// Resets the grid to exactly two blank rows and txtITRDetails to "0", then fills the grid
		/// from the DataTable chosen by ITRDetailsTag. A tag that matches no branch leaves the two
		/// blank rows. FillITRDetails must have run first, or the chosen table may be null.
		/// </summary>
		private void ITRDetailsLoad()
		{
			this.sprITRDetails_Sheet1.RowCount = 0;
			this.sprITRDetails_Sheet1.RowCount = 2;
			this.txtITRDetails.Text = Conversions.ToString(0);
			string left = this.ITRDetailsTag;
			bool label = Conversions.ToBoolean(Operators.CompareString(left, "Sal_89A", false) == 0);
			checked
			{
				if (label)
				{
					// With a short index inside checked, a table of more than 32768 rows makes the
					// cast throw. An empty table gives -1, so the loop body never runs.
					short rowCount = (short)(this.dtSal_89A.Rows.Count - 1);
					short num = 0;
					while (num <= rowCount)
					{
						// The grid grows whenever the index reaches its last row, so one blank row
						// always stays below the data. Example with 3 data rows and 2 grid rows:
						// index 0 does not grow (0 >= 1 is false), index 1 grows the grid to 3,
						// index 2 grows it to 4. Rows 0 to 2 are filled and row 3 is blank.
						bool flag = (int)num >= this.sprITRDetails_Sheet1.RowCount - 1;
						if (flag)
						{
							SheetView rowCount2 = this.sprITRDetails_Sheet1;
							SheetView refobj0 = rowCount2;
							int refparam0 = refobj0.RowCount;
							rowCount2.RowCount = refparam0 + 1;
						}
						this.sprITRDetails_Sheet1.Cells[(int)num, 0].Text = this.dtSal_89A.Rows[(int)num]["col1"].ToString();
						this.sprITRDetails_Sheet1.Cells[(int)num, 1].Text = this.dtSal_89A.Rows[(int)num]["col2"].ToString();
						this.sprITRDetails_Sheet1.Cells[(int)num, 2].Text = this.dtSal_89A.Rows[(int)num]["col3"].ToString();
						num += 1;
					}
				}
				else
				{
					label = Conversions.ToBoolean(Operators.CompareString(left, "LTCG_ImproveIndex", false) == 0);
					if (label)
					{
						// LTCG starts from four rows, so with one or two data rows the grid keeps
						// its four-row size. It also copies a fourth column, col4.
						this.sprITRDetails_Sheet1.RowCount = 4;
						short rowCount3 = (short)(this.dtLTCG_Improve.Rows.Count - 1);
						short num2 = 0;
						while (num2 <= rowCount3)
						{
							bool flag = (int)num2 >= this.sprITRDetails_Sheet1.RowCount - 1;
							if (flag)
							{
								SheetView rowCount4 = this.sprITRDetails_Sheet1;
								SheetView refobj1 = rowCount4;
								int refparam1 = refobj1.RowCount;
								rowCount4.RowCount = refparam1 + 1;
							}
							this.sprITRDetails_Sheet1.Cells[(int)num2, 0].Text = this.dtLTCG_Improve.Rows[(int)num2]["col1"].ToString();
							this.sprITRDetails_Sheet1.Cells[(int)num2, 1].Text = this.dtLTCG_Improve.Rows[(int)num2]["col2"].ToString();
							this.sprITRDetails_Sheet1.Cells[(int)num2, 2].Text = this.dtLTCG_Improve.Rows[(int)num2]["col3"].ToString();
							this.sprITRDetails_Sheet1.Cells[(int)num2, 3].Text = this.dtLTCG_Improve.Rows[(int)num2]["col4"].ToString();
							num2 += 1;
						}
					}
					else
					{
						label = Conversions.ToBoolean(Operators.CompareString(left, "ESOP", false) == 0);
						if (label)
						{
							// ESOP copies col1 to col3, like Sal_89A, and grows the grid by the
							// same last-row test.
							short rowCount5 = (short)(this.dtESOP.Rows.Count - 1);
							short num3 = 0;
							while (num3 <= rowCount5)
							{
								bool flag = (int)num3 >= this.sprITRDetails_Sheet1.RowCount - 1;
								if (flag)
								{
									SheetView rowCount6 = this.sprITRDetails_Sheet1;
									SheetView refobj2 = rowCount6;
									int refparam2 = refobj2.RowCount;
									rowCount6.RowCount = refparam2 + 1;
								}
								this.sprITRDetails_Sheet1.Cells[(int)num3, 0].Text = this.dtESOP.Rows[(int)num3]["col1"].ToString();
								this.sprITRDetails_Sheet1.Cells[(int)num3, 1].Text = this.dtESOP.Rows[(int)num3]["col2"].ToString();
								this.sprITRDetails_Sheet1.Cells[(int)num3, 2].Text = this.dtESOP.Rows[(int)num3]["col3"].ToString();
								num3 += 1;
							}
						}
					}
				}
				// Runs the grid's change handler directly, with null sender and arguments, after
				// the load. That handler must therefore not depend on either argument.
				this.sprITRDetails_Change(null, null);
			}
		}

		/// <summary>
		/// Entry point for switching the detail grid. It sets the column count, labels and cell
		/// types for ITRDetailsTag, places the group box, and reloads the rows through
		/// ITRDetailsLoad. An unmatched tag keeps three columns whose labels and types stay as they
		/// were before.
		/// </summary>
		private void ITRDetailsSheet()
		{

			TextCellType textCellType = new TextCellType();
			NumberCellType numberCellType = new NumberCellType();
			MaskCellType maskCellType = new MaskCellType();
			maskCellType.Mask = "####-##";
			// One NumberCellType instance is shared by all numeric columns. It accepts whole
			// numbers from -999,999,999,999 to 999,999,999,999.
			numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
			numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
			numberCellType.DecimalPlaces = 0;
			// Three columns by default; only the LTCG branch raises the count to four.
			this.sprITRDetails_Sheet1.Columns.Count = 3;
			string left = this.ITRDetailsTag;
			bool label = Conversions.ToBoolean(Operators.CompareString(left, "Sal_89A", false) == 0);
			checked
			{
				if (label)
				{
					this.sprITRDetails_Sheet1.Columns.Count = 3;
					this.grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
					this.sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
					this.sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					this.sprITRDetails_Sheet1.Columns[1].Label = "Country";
					ComboBoxCellType comboBoxCellType = new ComboBoxCellType();
					// The country column offers only the entries of clsITRItems.arr89ACountryList.
					comboBoxCellType.Items = clsITRItems.arr89ACountryList;
					this.sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
					this.sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					this.sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
				}
				else
				{
					label = Conversions.ToBoolean(Operators.CompareString(left, "ESOP", false) == 0);
					if (label)
					{
						this.sprITRDetails_Sheet1.Columns.Count = 3;
						this.grbITRDetails.Text = "Tax Attributed Details";
						this.sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
						this.sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
						this.sprITRDetails_Sheet1.Columns[1].Label = "Date";
						MaskCellType maskCellType2 = new MaskCellType();
						maskCellType2.Mask = "##/##/####";
						this.sprITRDetails_Sheet1.Columns[1].CellType = maskCellType2;
						this.sprITRDetails_Sheet1.Columns[2].Label = "Amount";
						this.sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
					}
					else
					{
						label = Conversions.ToBoolean(Operators.CompareString(left, "LTCG_ImproveIndex", false) == 0);
						if (label)
						{
							this.grbITRDetails.Text = "LTCG Improvement Details";
							this.sprITRDetails_Sheet1.Columns.Count = 4;
							// The property number column has no cell type set here, so it keeps
							// its current type. The improvement year column uses the "####-##"
							// mask made above.
							this.sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
							this.sprITRDetails_Sheet1.Columns[1].Label = "(a)Improvement Cost";
							this.sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
							this.sprITRDetails_Sheet1.Columns[2].Label = "(b)Improvement F.Y.";
							this.sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
							this.sprITRDetails_Sheet1.Columns[3].Label = "(c)Cost Of Improvement Index";
							this.sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
							this.sprITRDetails_Sheet1.Columns[3].Width = 100f;
						}
					}
				}
				// The size and position are fixed and do not depend on the tag.
				this.grbITRDetails.Size = new Size(540, 196);
				this.grbITRDetails.Location = new Point(391, 221);
				this.ITRDetailsLoad();
			}
		}

		private void WordPrintBySyncfusion()
		{
			// An empty PAN shows a message and returns before the cursor changes or the template
			// opens, because the PAN is part of the output file name.
			if (this.txtPAN.Text == "")
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			this.Cursor = Cursors.WaitCursor;
			// Opens the template from the Report folder under the startup path as Docx. Every
			// writer below fills bookmarks and tables in this one in-memory document.
			WordDocument wordDocument = new WordDocument(Application.StartupPath + "\\Report\\ITR2-26", Syncfusion.DocIO.FormatType.Docx);
			BookmarksNavigator bookMarkNavigator = new BookmarksNavigator(wordDocument);
			// Two Times New Roman 9pt formats: bold for nearly all inserted text, regular only for
			// WordSalary_HP, which receives both.
			WCharacterFormat wcharacterFormat = new WCharacterFormat(wordDocument);
			WCharacterFormat wcharacterFormat2 = new WCharacterFormat(wordDocument);
			wcharacterFormat.Bold = true;
			wcharacterFormat.FontSize = 9f;
			wcharacterFormat.FontName = "Times New Roman";
			wcharacterFormat2.Bold = false;
			wcharacterFormat2.FontSize = 9f;
			wcharacterFormat2.FontName = "Times New Roman";
			this.WordGeneralInfo(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordSalary_HP(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument, ref wcharacterFormat2);
			this.WordCG(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordOS(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordCYLA_BFLA_CFL(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordVIA(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.Word80G_GGA(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordAMT_SI_SPI_PTI(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordFSI_TR(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.Word5A_AL(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordBTI_BTII(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordIT_TDS(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordFA(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.Word112A_115AD(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			this.WordHRA_80E(ref bookMarkNavigator, ref wcharacterFormat, ref wordDocument);
			// The footer date is written only when chkprintdate is checked. It holds a fixed
			// prefix plus the current local time in the default string form.
			if (this.chkprintdate.Checked)
			{
				bookMarkNavigator.MoveToBookmark("FooterPrintdate");
				bookMarkNavigator.InsertText("Printed by GalreRen-" + DateAndTime.Now.ToString()).ApplyCharacterFormat(wcharacterFormat);
			}
			// The file name joins the PAN text, "ITR2 AY " and strAY with no separator after the
			// PAN. For example, PAN text P and year Y give "PITR2 AY Y.docx" in the ITRWord
			// folder.
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
			if (this.chkPDF.Checked)
			{
				// ConvertPDF receives the same path without the ".docx" extension. Otherwise the
				// saved file is opened with Process.Start, using its default handler.
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString());
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
			}
			this.Cursor = Cursors.Default;
		}

		/// <summary>
		/// Writes the Schedule VI-A allowable amounts and the exempt-income figures into their
		/// bookmarks exactly as the text boxes show them. It then fills three template tables,
		/// found only by position in the first section (69, 71, 73), from three grids.
		/// </summary>
		private void WordVIA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			checked
			{
				bookmarkNavigator.MoveToBookmark("SchVIAa");
				bookmarkNavigator.InsertText(this.txt80CAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAb");
				bookmarkNavigator.InsertText(this.txt80CCCAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAc1");
				bookmarkNavigator.InsertText(this.txt80CCD1EmployeeAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAd");
				bookmarkNavigator.InsertText(this.txt80CCD1BAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAe");
				bookmarkNavigator.InsertText(this.txt80CCD2EmployerAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAg");
				bookmarkNavigator.InsertText(this.txt80DAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAh");
				bookmarkNavigator.InsertText(this.txt80DDAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAi");
				bookmarkNavigator.InsertText(this.txt80DDBAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAj");
				bookmarkNavigator.InsertText(this.txt80EAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAk");
				bookmarkNavigator.InsertText(this.txt80EEAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAl");
				bookmarkNavigator.InsertText(this.txt80GAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAm");
				bookmarkNavigator.InsertText(this.txt80GGAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAn");
				bookmarkNavigator.InsertText(this.txt80GGAAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAo");
				bookmarkNavigator.InsertText(this.txt80GGCAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAp");
				bookmarkNavigator.InsertText(this.txt80QQBAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAq");
				bookmarkNavigator.InsertText(this.txt80RRBAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAr");
				bookmarkNavigator.InsertText(this.txt80TTAAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAs");
				bookmarkNavigator.InsertText(this.txt80TTBAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAt");
				bookmarkNavigator.InsertText(this.txt80UAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("SchVIAu");
				bookmarkNavigator.InsertText(this.txtTotalDeductionAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("Sch80EEA");
				bookmarkNavigator.InsertText(this.txt80EEAAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("Sch80EEB");
				bookmarkNavigator.InsertText(this.txt80EEBAllowable.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI1");
				bookmarkNavigator.InsertText(this.txtInterestExmptIncome.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI31");
				bookmarkNavigator.InsertText(this.txtNetAgriIncome.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI32");
				bookmarkNavigator.InsertText(this.txtExpenditureIncome.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI33");
				bookmarkNavigator.InsertText(this.txtUnabsorbedAgriIncome.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI34");
				bookmarkNavigator.InsertText(this.txtGrossAgri.Text).ApplyCharacterFormat(characterformat);
				// NonEmptyRowCount minus one bounds the loop. When the grid has no data the bound
				// is -1, so the loop is skipped and the template's data row stays blank.
				short num = (short)(this.sprEIagri_Sheet1.NonEmptyRowCount - 1);
				short num2 = 0;
				while (num2 <= num)
				{
					// Word table rows are one ahead of grid rows because row 0 is the table
					// header.
					short num3 = (short)(num2 + 1);
					IWTable table = document.Sections[0].Tables[69];
					// A row is appended for every grid row except the last. The template must
					// therefore hold a header plus one empty data row. Example: 3 grid rows give 2
					// AddRow calls, and table rows 1 to 3 get filled.
					if (num2 < this.sprEIagri_Sheet1.NonEmptyRowCount - 1)
					{
						table.AddRow(true, true);
					}
					// Column 0 gets a 1-based serial number. AddParagraph adds a new paragraph, so
					// any text already in the template cell stays above it. Column 1 joins grid
					// cells 0 and 1 with a space.
					table[(int)num3, 0].AddParagraph().AppendText((num2 + 1).ToString()).ApplyCharacterFormat(characterformat);
					table[(int)num3, 1].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num2, 0].Text + " " + this.sprEIagri_Sheet1.Cells[(int)num2, 1].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 2].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num2, 2].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 3].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num2, 3].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 4].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num2, 4].Text).ApplyCharacterFormat(characterformat);
					num2 += 1;
				}
				// Other exempt income goes into table 71 with the same sizing and row-offset rule
				// as the agriculture table.
				short num4 = (short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
				num2 = 0;
				while (num2 <= num4)
				{
					short num3 = (short)(num2 + 1);
					IWTable table = document.Sections[0].Tables[71];
					if (num2 < this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
					{
						table.AddRow(true, true);
					}
					table[(int)num3, 0].AddParagraph().AppendText((num2 + 1).ToString()).ApplyCharacterFormat(characterformat);
					table[(int)num3, 1].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num2, 0].Text).ApplyCharacterFormat(characterformat);
					// Word column 2 joins grid cells 1 and 3 with two spaces, and Word column 3
					// takes grid cell 2, so the grid's column order is not kept.
					table[(int)num3, 2].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num2, 1].Text + "  " + this.sprOtherExemptDetails_Sheet1.Cells[(int)num2, 3].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 3].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Text).ApplyCharacterFormat(characterformat);
					num2 += 1;
				}
				// The EI5 total is written after table 71 is filled. It is the text box value, not
				// a sum of the rows.
				bookmarkNavigator.MoveToBookmark("EI5");
				bookmarkNavigator.InsertText(this.txtOtherExemptIncome.Text).ApplyCharacterFormat(characterformat);
				// The DTAA grid fills table 73 with seven columns. Word column 3 joins grid cells
				// 2 and 3 with a space, so the Word columns after it match grid columns 4 to 6
				// one-to-one.
				short num5 = (short)(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
				num2 = 0;
				while (num2 <= num5)
				{
					short num3 = (short)(num2 + 1);
					IWTable table = document.Sections[0].Tables[73];
					if (num2 < this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)
					{
						table.AddRow(true, true);
					}
					table[(int)num3, 0].AddParagraph().AppendText((num2 + 1).ToString()).ApplyCharacterFormat(characterformat);
					table[(int)num3, 1].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 0].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 2].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 1].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 3].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 2].Text + " " + this.sprEmtDTAA_Sheet1.Cells[(int)num2, 3].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 4].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 4].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 5].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 5].Text).ApplyCharacterFormat(characterformat);
					table[(int)num3, 6].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 6].Text).ApplyCharacterFormat(characterformat);
					num2 += 1;
				}
				// These closing bookmarks take the text box totals for the DTAA, pass-through and
				// overall exempt-income lines.
				bookmarkNavigator.MoveToBookmark("EI35");
				bookmarkNavigator.InsertText(this.txtExemptDTAA.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI6");
				bookmarkNavigator.InsertText(this.txtExemptPass.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI7");
				bookmarkNavigator.InsertText(this.txtISchEITotal.Text).ApplyCharacterFormat(characterformat);
			}
		}
	}
}
