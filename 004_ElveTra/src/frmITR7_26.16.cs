/*
 * Fills a Word report from the form's spreadsheet data and loads an ITR-7 JSON return into the
 * form. WordHP walks the house-property sheet column by column and, for every column with an
 * address, appends a block of label and value rows to a fixed table in the document's first
 * section. It pulls co-owner and tenant rows from two other sheets by matching their first-column
 * number to the column index. The import click handler picks a .json file, clears the form and
 * passes the path to ImportFromJSon, which deserializes it and runs each schedule importer in a
 * fixed order on the ITR7 object.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		/// <summary>
		/// Labels are written with characterformatnonbold and sheet values with characterformat.
		/// Each row index is StartRow plus the running offset Adder, and every Adder increment is
		/// paired with table.AddRow, so the row being written always exists before text goes into
		/// it. Table 54 must already have at least one row, because the first heading is written
		/// into row StartRow before any row is added.
		/// </summary>
		private void WordHP(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformatnonbold)
		{
			int i;
			double StartRow = 0;
			int LastRow = 0;
			// Adder is kept as a string and converted to a number on every use; its value is the
			// offset of the current row within one property's block.
			string Adder = Conversions.ToString(0);
			{
				var withBlock = sprHouseProperty_Sheet1;
				// Column 0 is never read, because the loop starts at 1; columns 1 to
				// NonEmptyColumnCount-1 are each a candidate property.
				int loopTo = checked(withBlock.NonEmptyColumnCount - 1);
				for (i = 1; i <= loopTo; i++)
				{
					// A column produces a block only when its row 0 (the address) has text, so
					// blank columns are skipped without adding any rows.
					if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[0, i].Text, "", false) != 0)
					{
						// Each block starts where the previous one ended. With no co-owner or
						// tenant rows, the first property ends with Adder at 13, so LastRow
						// becomes 13 and the next property's heading goes into row 13.
						StartRow = LastRow;
						Adder = Conversions.ToString(0);
						var table = document.Sections[0].Tables[54];
						// The heading uses the sheet column number, so the third sheet column is
						// titled "Property 3" even if earlier columns were blank.
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("Property " + i).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
						// Rows 2 and 3 of the column are joined with a comma into one cell.
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterformat);
						// Only a cell value equal to true gives "Yes"; false, empty or any other
						// value falls to the "No" branch. Both branches write the same label.
						if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, i].Value, true, false))
						{
							table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
							table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
						}
						else
						{
							table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
							table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
						}

						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
						// After the co-owner header row, Adder points at a freshly added empty
						// row, which the first matching co-owner fills.
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);

						{
							var withBlock1 = sprITR2CoOwnerProp_Sheet1;
							int loopTo1 = checked(withBlock1.NonEmptyRowCount - 1);
							// Every co-owner row is scanned for each property. Only rows whose
							// first cell equals the current column index i are copied, and each
							// copied row is followed by a new empty row.
							for (int j = 0; j <= loopTo1; j++)
							{
								if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
								{
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
									Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
									table.AddRow(true, true);
								}

							}
						}

						// Adder moves past the empty row left by the last AddRow, so a blank row
						// separates the co-owner list from the "if let out" row.
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("if let out").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);

						{
							var withBlock2 = sprTenantDetails_Sheet1;
							int loopTo2 = checked(withBlock2.NonEmptyRowCount - 1);
							// Tenants are matched to the property the same way as co-owners, by
							// comparing the first column to i. Each match writes a name and PAN
							// pair on one row and adds a new row.
							for (int j = 0; j <= loopTo2; j++)
							{
								if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
								{
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
									table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
									Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
									table.AddRow(true, true);
								}

							}
						}

						// There is no extra increment here, so rows A to K begin in the empty row
						// left after the last tenant, or after the "if let out" row when there are
						// no tenants.
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
						// Sheet rows 9 to 19 of the column hold the values for lines A to K, two
						// lines per table row.
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("I. Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterformat);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterformat);
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 0].AddParagraph().AppendText("K. Income from house property(I-J)").ApplyCharacterFormat(characterformatnonbold);
						table[checked((int)Math.Round(StartRow + Conversions.ToDouble(Adder))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterformat);
						// The closing AddRow leaves one empty row after line K, and the heading of
						// the next property is written into it.
						Adder = Conversions.ToString(Conversions.ToDouble(Adder) + 1);
						table.AddRow(true, true);
						// LastRow takes the final offset for this block; it is the start of the
						// next block's rows.
						LastRow = Conversions.ToInteger(Adder);
					}
				}
			}

			// The two summary values come from text boxes rather than the sheet and are written at
			// fixed bookmarks after the table is built.
			bookmarkNavigator.MoveToBookmark("HP3a");
			bookmarkNavigator.InsertText(txtArrearRent25B.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("HP3b");
			bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
		}

		private void picValidateJson_Click(object sender, EventArgs e)
		{
			// The form number "7" and an empty string are passed to the validator; the validation
			// itself happens inside JsonValidationSW.
			var objtaxprolib = new JsonValidationSW();
			objtaxprolib.ITRSelection("7", "");
		}

		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				var importXML = new OpenFileDialog();
				importXML.DefaultExt = ".json";
				importXML.Filter = "json File (*.json)|*.json";
				// Cancelling returns before ClearForm, so the form keeps its current data.
				if (importXML.ShowDialog() == DialogResult.Cancel)
					return;
				// The form is cleared before importing so that values from an earlier return are
				// not mixed with the file's values.
				ClearForm();
				ImportFromJSon(importXML.FileName);
				// The label, cursor and save button are updated only if ImportFromJSon returns
				// without throwing; any exception goes straight to the catch block.
				lblFillFrom.Text = "Fill From Import json";
				lblFillFrom.ForeColor = Color.Blue;
				Cursor = Cursors.Default;
				btnSaveToComputation.Visible = true;
			}
			catch (Exception exc)
			{
				ProjectData.SetProjectError(exc);
				var ex = exc;
				// The string passed to LogError names the handler so the logged error can be
				// traced to it.
				string functionReturnValue = "frmITR7 - PicImportXML_Click";
				ClsError.LogError(ref functionReturnValue);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Deserializes the file into ITR7_26MainJson and runs the schedule importers one after
		/// another. An exception from any of them stops the rest and reaches the caller's catch
		/// block.
		/// </summary>
		private void ImportFromJSon(string FileName)
		{
			var data = new ITR7_26MainJson();
			// The instance created on the line above is replaced by the deserialized object. If
			// the file has no ITR object, data.ITR is null and the check below throws.
			data = JsonConvert.DeserializeObject<ITR7_26MainJson>(File.ReadAllText(FileName));
			// A file without an ITR7 section shows a message and stops. By this point the caller
			// has already cleared the form.
			if (Information.IsNothing(data.ITR.ITR7))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-7 Json file.");
				return;
			}

			// The handler is unsubscribed so that setting the return type while importing does not
			// trigger cboReturnType_SelectedIndexChanged.
			cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
			{
				// Each block copies ITR7 into a local, passes it by ref so the importer may
				// replace it, and writes the result back into data.ITR. The same pattern repeats
				// for every schedule below.
				var withBlock = data.ITR;
				{
					var withBlock1 = withBlock.ITR7;
					// The general part A information is imported first, ahead of all the other
					// schedules.
					ImportSchedulePartA_GEN1(ref withBlock1);
					withBlock.ITR7 = withBlock1;
				}
			}

			{
				var withBlock2 = data.ITR;
				{
					var withBlock3 = withBlock2.ITR7;
					ImportSchedulePartA_Gen2(ref withBlock3);
					withBlock2.ITR7 = withBlock3;
				}
			}

			{
				var withBlock4 = data.ITR;
				{
					var withBlock5 = withBlock4.ITR7;
					ImportSchedule_I_J_K(ref withBlock5);
					withBlock4.ITR7 = withBlock5;
				}
			}

			{
				var withBlock6 = data.ITR;
				{
					var withBlock7 = withBlock6.ITR7;
					ImportSchedule_LA_ET_VC(ref withBlock7);
					withBlock6.ITR7 = withBlock7;
				}
			}

			{
				var withBlock8 = data.ITR;
				{
					var withBlock9 = withBlock8.ITR7;
					ImportSchedule_AI_ER_EC(ref withBlock9);
					withBlock8.ITR7 = withBlock9;
				}
			}

			{
				var withBlock10 = data.ITR;
				{
					var withBlock11 = withBlock10.ITR7;
					ImportScheduleIE_1_2_3_4(ref withBlock11);
					withBlock10.ITR7 = withBlock11;
				}
			}

			//Schedule HP Income from house property
			{
				var withBlock12 = data.ITR;
				{
					var withBlock13 = withBlock12.ITR7;
					// The house property schedule is imported in the same way, with the ITR7
					// object passed by ref and stored back afterwards.
					ImportScheduleHP(ref withBlock13);
					withBlock12.ITR7 = withBlock13;
				}
			}

			//Schedule CG capital gains
			{
				var withBlock14 = data.ITR;
				{
					var withBlock15 = withBlock14.ITR7;
					ImportScheduleCG(ref withBlock15);
					withBlock14.ITR7 = withBlock15;
				}
			}

			{
				var withBlock16 = data.ITR;
				{
					var withBlock17 = withBlock16.ITR7;
					ImportScheduleA(ref withBlock17);
					withBlock16.ITR7 = withBlock17;
				}
			}

			// Schedule R is imported only when present in the file. Unlike this one and the other
			// checked schedules, the unguarded importers are called whatever the file contains.
			if (!Information.IsNothing(data.ITR.ITR7.ITRScheduleR))
			{
				var withBlock18 = data.ITR;
				{
					var withBlock19 = withBlock18.ITR7;
					ImportScheduleR(ref withBlock19);
					withBlock18.ITR7 = withBlock19;
				}
			}

			//Income from Virtual Digital Assets (VDA)
			{
				var withBlock20 = data.ITR;
				{
					var withBlock21 = withBlock20.ITR7;
					ImportScheduleVDA(ref withBlock21);
					withBlock20.ITR7 = withBlock21;
				}
			}

			// SCHEDULE OS Income from Other Sources
			{
				var withBlock22 = data.ITR;
				{
					var withBlock23 = withBlock22.ITR7;
					ImportScheduleOS(ref withBlock23);
					withBlock22.ITR7 = withBlock23;
				}
			}
			{
				var withBlock24 = data.ITR;
				{
					var withBlock25 = withBlock24.ITR7;
					ImportScheduleOA(ref withBlock25);
					withBlock24.ITR7 = withBlock25;
				}
			}

			{
				var withBlock26 = data.ITR;
				{
					var withBlock27 = withBlock26.ITR7;
					// The balance sheet part is imported between schedule OA and schedule BP.
					ImportPatA_BS(ref withBlock27);
					withBlock26.ITR7 = withBlock27;
				}
			}

			//Schedule BP PROFITS AND GAINS OF BUSINESS OR PROFESSION
			{
				var withBlock28 = data.ITR;
				{
					var withBlock29 = withBlock28.ITR7;
					ImportScheduleBP(ref withBlock29);
					withBlock28.ITR7 = withBlock29;
				}
			}
			{
				var withBlock30 = data.ITR;
				{
					var withBlock31 = withBlock30.ITR7;
					ImportScheduleSI(ref withBlock31);
					withBlock30.ITR7 = withBlock31;
				}
			}
			// SCHEDULE PTI PASS THROUGH INCOME
			{
				var withBlock32 = data.ITR;
				{
					var withBlock33 = withBlock32.ITR7;
					ImportSchedulePTI(ref withBlock33);
					withBlock32.ITR7 = withBlock33;
				}
			}
			// SCHEDULE 115TD COMPUTATION OF ADDITIONAL INCOME-TAX PAYABLE U/S 115TD
			{
				var withBlock34 = data.ITR;
				{
					var withBlock35 = withBlock34.ITR7;
					ImportSchedule115TD(ref withBlock35);
					withBlock34.ITR7 = withBlock35;
				}
			}

			// Schedule 115BBI is skipped entirely when the JSON has no such section.
			if (!Information.IsNothing(data.ITR.ITR7.Schedule115BBI))
			{
				var withBlock36 = data.ITR;
				{
					var withBlock37 = withBlock36.ITR7;
					ImportSchedule115BBI(ref withBlock37);
					withBlock36.ITR7 = withBlock37;
				}
			}
			{
				var withBlock38 = data.ITR;
				{
					var withBlock39 = withBlock38.ITR7;
					ImportScheduleFSI(ref withBlock39);
					withBlock38.ITR7 = withBlock39;
				}
			}

			{
				var withBlock40 = data.ITR;
				{
					var withBlock41 = withBlock40.ITR7;
					ImportSchedule_TR1_FA(ref withBlock41);
					withBlock40.ITR7 = withBlock41;
				}
			}
			{
				var withBlock42 = data.ITR;
				{
					var withBlock43 = withBlock42.ITR7;
					ImportScheduleSH(ref withBlock43);
					withBlock42.ITR7 = withBlock43;
				}
			}
			{
				var withBlock44 = data.ITR;
				{
					var withBlock45 = withBlock44.ITR7;
					ImportScheduleBTI_BTII(ref withBlock45);
					withBlock44.ITR7 = withBlock45;
				}
			}
			//SCHEDULE IT TDS2 TDS3 TCS Schedule of Tax Deducted at source and Tax Collected at source
			{
				var withBlock46 = data.ITR;
				{
					var withBlock47 = withBlock46.ITR7;
					// The tax deducted and collected schedules are handled by one importer call.
					ImportSchedule_IT_TDS2_TDS3_TCS(ref withBlock47);
					withBlock46.ITR7 = withBlock47;
				}
			}
			//Schedule Verification
			{
				var withBlock48 = data.ITR;
				{
					var withBlock49 = withBlock48.ITR7;
					// The verification details are imported after every income and tax schedule
					// except CYLA.
					ImportVerification(ref withBlock49);
					withBlock48.ITR7 = withBlock49;
				}
			}


			//Schedule CYLA
			if (!Information.IsNothing(data.ITR.ITR7.ScheduleCYLA))
			{
				// CYLA is imported last and only when the file contains it.
				var withBlock50 = data.ITR;
				{
					var withBlock51 = withBlock50.ITR7;
					ImportScheduleCYLA(ref withBlock51);
					withBlock50.ITR7 = withBlock51;
				}
			}
		}
	}
}
