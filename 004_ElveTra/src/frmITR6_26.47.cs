/*
 * Fills the sprITRDetails sheet from one of many in-memory detail tables, chosen by the
 * ITRDetailsTag string. ITRDetailsLoad resets the sheet to two empty rows and sets txtITRDetails
 * to "0". It then walks a chain of case-sensitive name tests, and the matching table's col1..colN
 * values are copied as text into sheet columns 0..N-1, with the sheet growing so that a blank row
 * trails the data. A few tags use fixed layouts instead: two keep only one row, and one writes
 * fixed labels beside its values. The sheet's change handler is then called once on the result,
 * whether or not any tag matched.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using DLS = Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Rebuilds the detail grid for the current ITRDetailsTag. Each named tag has its own
		/// DataTable, and its columns are named col1, col2 and so on. Most branches run the same
		/// loop: copy every table row into the sheet row with the same index and add a sheet row
		/// whenever the write position reaches the last one. The method reads the tables and never
		/// changes them. Its output is the sheet contents and the reset text box, and
		/// sprITRDetails_Change is invoked at the end.
		/// </summary>
		private void ITRDetailsLoad()
		{
			// Dropping to zero rows first discards whatever an earlier tag left in the sheet.
			// Setting the count to two afterwards then starts every tag from the same two blank
			// rows, instead of keeping old rows below the new data.
			sprITRDetails_Sheet1.RowCount = 0;
			// Two rows is the starting size that the growth test below assumes. With a count of 2,
			// the first new row is added only when the write position reaches row 1.
			sprITRDetails_Sheet1.RowCount = 2;
			// Conversions.ToString(0) yields the text "0". The text box therefore shows zero
			// before the change handler runs at the end.
			this.txtITRDetails.Text = Conversions.ToString(0);
			// The tag is read once into a local, so every comparison in the chain tests the same
			// value. Under Visual Basic string comparison rules a null tag compares as an empty
			// string, so it matches none of the names and falls through to the final handler call.
			string tag = ITRDetailsTag;
			// The row is a short shared by every branch. Sheet row indexes written here therefore
			// stay within 0 to 32,767.
			short row;
			// Passing false selects a binary, case-sensitive comparison, and a result of 0 means
			// the strings are equal. For example, "bs_othreserve" would not select this branch.
			int match = Operators.CompareString(tag, "BS_OthReserve", false);
			if (match == 0) {
				//Details  - Other Reserves
				short lastRow = (short) Math.Round(unchecked((double) (checked(dtBS_OthReserve.Rows.Count - 1))));
				// The increment is checked, so moving the short counter past 32,767 raises
				// OverflowException instead of wrapping to a negative index.
				for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
					// The numeric-string conversions amount to comparing row with RowCount - 1.
					// Traced for three table rows, starting from two sheet rows: at row 0, 0 >= 1
					// is false; at row 1, 1 >= 1 adds a third sheet row; at row 2, 2 >= 2 adds a
					// fourth. The result is three filled rows and one trailing blank row.
					if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
						sprITRDetails_Sheet1.RowCount++;
					}
					// Table column colN lands in sheet column N-1. A DBNull value converts to an
					// empty string, so missing values show as blank cells rather than failing.
					sprITRDetails_Sheet1.Cells[row, 0].Text = dtBS_OthReserve.Rows[row]["col1"].ToString();
					sprITRDetails_Sheet1.Cells[row, 1].Text = dtBS_OthReserve.Rows[row]["col2"].ToString();
				}
			} else {
				// Each else block tests the next name only when every earlier name failed. Because
				// the names are all different, at most one branch fills the sheet.
				match = Operators.CompareString(tag, "LTCG_Improve", false);
				if (match == 0) {
					//Details  - Impact of Indexation Benefit/Deduction under certain Section due to shifting from LTCG to STCG
					sprITRDetails_Sheet1.RowCount = 4;
					// The loop bound and growth step are the same as in the other list branches.
					// Only the starting row count differs.
					short lastRow = (short) Math.Round(unchecked((double) (checked(dtLTCG_Improve.Rows.Count - 1))));
					for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
						if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
							sprITRDetails_Sheet1.RowCount++;
						}
						// Four columns are copied, col1 through col4, into sheet columns 0 to 3.
						sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
						sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
					}
				} else {
					match = Operators.CompareString(tag, "LTCG_2a", false);
					if (match == 0) {
						// A fixed single-row layout: no growth test follows, so no trailing blank
						// row is added.
						sprITRDetails_Sheet1.RowCount = 1;
						// The count guard stops Rows[0] from being read on an empty table, which
						// would throw. With no rows, the single sheet row stays blank.
						if (Conversions.ToDouble(Conversions.ToString(dtLTCG_2a.Rows.Count)) > 0.0) {
							// Only the first table row is shown. Any further rows in dtLTCG_2a are
							// ignored by this layout.
							sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
							sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
						}
					} else {
						match = Operators.CompareString(tag, "STCG_2a", false);
						if (match == 0) {
							// Same one-row layout as the branch above, reading dtSTCG_2a instead.
							sprITRDetails_Sheet1.RowCount = 1;
							// An empty dtSTCG_2a leaves the one sheet row blank rather than
							// failing on Rows[0].
							if (Conversions.ToDouble(Conversions.ToString(dtSTCG_2a.Rows.Count)) > 0.0) {
								sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
								sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
							}
						} else {
							match = Operators.CompareString(tag, "LTCG_9dDed", false);
							if (match == 0) {
								// A two-column list, col1 and col2, with the standard two-row
								// start and growth.
								short lastRow = (short) Math.Round(unchecked((double) (checked(dtLTCG_9dDed.Rows.Count - 1))));
								for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
									if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
										sprITRDetails_Sheet1.RowCount++;
									}
									// The first two sheet columns are written; any other columns
									// left over from earlier content were removed by the reset at
									// the top.
									sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_9dDed.Rows[row]["col1"].ToString();
									sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_9dDed.Rows[row]["col2"].ToString();
								}
							} else {
								match = Operators.CompareString(tag, "LTCG_DeemedInc", false);
								if (match == 0) {
									//Details to LTCG deemed income consideration
									short lastRow = (short) Math.Round(unchecked((double) (checked(dtLTCG_DeemedInc.Rows.Count - 1))));
									// Six columns per row. For example, two table rows give rows 0
									// and 1 filled and a sheet of three rows.
									for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
										if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
											sprITRDetails_Sheet1.RowCount++;
										}
										// col1 to col6 map to sheet columns 0 to 5, so the sheet
										// must already have at least six columns when this tag is
										// shown.
										sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
										sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
										sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
										sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
										sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
										sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_DeemedInc.Rows[row]["col6"].ToString();
									}
								} else {
									match = Operators.CompareString(tag, "LTCG_Land", false);
									if (match == 0) {
										//Details to Land
										short lastRow = (short) Math.Round(unchecked((double) (checked(dtLTCG_Land.Rows.Count - 1))));
										for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
											if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
												sprITRDetails_Sheet1.RowCount++;
											}
											// col1 through col9 go into sheet columns 0 through 8.
											sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Land.Rows[row]["col1"].ToString();
											sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Land.Rows[row]["col2"].ToString();
											sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Land.Rows[row]["col3"].ToString();
											sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Land.Rows[row]["col4"].ToString();
											sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_Land.Rows[row]["col5"].ToString();
											sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_Land.Rows[row]["col6"].ToString();
											sprITRDetails_Sheet1.Cells[row, 6].Text = dtLTCG_Land.Rows[row]["col7"].ToString();
											sprITRDetails_Sheet1.Cells[row, 7].Text = dtLTCG_Land.Rows[row]["col8"].ToString();
											sprITRDetails_Sheet1.Cells[row, 8].Text = dtLTCG_Land.Rows[row]["col9"].ToString();
										}
									} else {
										match = Operators.CompareString(tag, "LTCG_LandDed", false);
										if (match == 0) {
											//Details to Land
											short lastRow = (short) Math.Round(unchecked((double) (checked(dtLTCG_LandDed.Rows.Count - 1))));
											for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
												if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
													sprITRDetails_Sheet1.RowCount++;
												}
												// The column layout is the same as the STCG_LandDed
												// branch further down, reading a different table.
												sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
												sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
												sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
											}
										} else {
											match = Operators.CompareString(tag, "STCG_DeemedCG", false);
											if (match == 0) {
												//Details of deemed Capital Gains
												short lastRow = (short) Math.Round(unchecked((double) (checked(dtSTCG_DeemedCG.Rows.Count - 1))));
												for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
													if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
														sprITRDetails_Sheet1.RowCount++;
													}
													// Sheet columns 0 to 4 are filled for each table
													// row. An empty table leaves the two starting rows
													// blank.
													sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
													sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
													sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
													sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
													sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
												}
											} else {
												match = Operators.CompareString(tag, "STCG_6FDed", false);
												if (match == 0) {
													//Details of specified Fund
													short lastRow = (short) Math.Round(unchecked((double) (checked(dtSTCG_6FDed.Rows.Count - 1))));
													for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
														if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
															sprITRDetails_Sheet1.RowCount++;
														}
														// Only col1 and col2 of dtSTCG_6FDed are read.
														sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
														sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
													}
												} else {
													match = Operators.CompareString(tag, "STCG_LandDed", false);
													if (match == 0) {
														//Under 54 to 54F
														short lastRow = (short) Math.Round(unchecked((double) (checked(dtSTCG_LandDed.Rows.Count - 1))));
														for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
															if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																sprITRDetails_Sheet1.RowCount++;
															}
															// col1 to col3 map to sheet columns 0 to 2.
															sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
															sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
															sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
														}
													} else {
														match = Operators.CompareString(tag, "STCG_Land", false);
														if (match == 0) {
															// Nine columns, the same layout as the LTCG_Land
															// branch, but reading dtSTCG_Land.
															short lastRow = (short) Math.Round(unchecked((double) (checked(dtSTCG_Land.Rows.Count - 1))));
															for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																	sprITRDetails_Sheet1.RowCount++;
																}
																// The nine assignments run in column order 0 to 8
																// for every table row before the next row is
																// handled.
																sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_Land.Rows[row]["col1"].ToString();
																sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_Land.Rows[row]["col2"].ToString();
																sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_Land.Rows[row]["col3"].ToString();
																sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_Land.Rows[row]["col4"].ToString();
																sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_Land.Rows[row]["col5"].ToString();
																sprITRDetails_Sheet1.Cells[row, 5].Text = dtSTCG_Land.Rows[row]["col6"].ToString();
																sprITRDetails_Sheet1.Cells[row, 6].Text = dtSTCG_Land.Rows[row]["col7"].ToString();
																sprITRDetails_Sheet1.Cells[row, 7].Text = dtSTCG_Land.Rows[row]["col8"].ToString();
																sprITRDetails_Sheet1.Cells[row, 8].Text = dtSTCG_Land.Rows[row]["col9"].ToString();
															}
														} else {
															match = Operators.CompareString(tag, "PL_TR_OOR", false);
															if (match == 0) {
																//Total Revenue as per Books
																short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_TR_OOR.Rows.Count - 1))));
																for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																	if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																		sprITRDetails_Sheet1.RowCount++;
																	}
																	// Two columns per row. For a table of one row, row 0
																	// is filled, no row is added, and the sheet ends
																	// with one filled row and one blank row.
																	sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_OOR.Rows[row]["col1"].ToString();
																	sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_OOR.Rows[row]["col2"].ToString();
																}
															} else {
																match = Operators.CompareString(tag, "PLIAS_TR_OOR", false);
																if (match == 0) {
																	//Total Revenue as per IAS (if applicable)
																	short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_TR_OOR.Rows.Count - 1))));
																	for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																		if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																			sprITRDetails_Sheet1.RowCount++;
																		}
																		// With five table rows, the sheet grows to six rows:
																		// rows 0 to 4 hold data and row 5 is blank.
																		sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_TR_OOR.Rows[row]["col1"].ToString();
																		sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_TR_OOR.Rows[row]["col2"].ToString();
																	}
																} else {
																	match = Operators.CompareString(tag, "PL_TR_ODE", false);
																	if (match == 0) {
																		//Total Expenditure as per Books
																		short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_TR_ODE.Rows.Count - 1))));
																		for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																			if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																				sprITRDetails_Sheet1.RowCount++;
																			}
																			// Sheet columns 0 and 1 receive col1 and col2.
																			sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_ODE.Rows[row]["col1"].ToString();
																			sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_ODE.Rows[row]["col2"].ToString();
																		}
																	} else {
																		match = Operators.CompareString(tag, "PLIAS_TR_ODE", false);
																		if (match == 0) {
																			//Total Expenditure as per IAS (if applicable)
																			short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_TR_ODE.Rows.Count - 1))));
																			for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																				if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																					sprITRDetails_Sheet1.RowCount++;
																				}
																				// Values are copied as text and not parsed, so any
																				// number formatting in the table is shown unchanged.
																				sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_TR_ODE.Rows[row]["col1"].ToString();
																				sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_TR_ODE.Rows[row]["col2"].ToString();
																			}
																		} else {
																			match = Operators.CompareString(tag, "PL_AOI", false);
																			if (match == 0) {
																				//Net Profit as per Books
																				short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_AOI.Rows.Count - 1))));
																				for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																					if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																						sprITRDetails_Sheet1.RowCount++;
																					}
																					// Each iteration overwrites cells in the row at the
																					// current index, so rows are filled strictly in
																					// table order.
																					sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_AOI.Rows[row]["col1"].ToString();
																					sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_AOI.Rows[row]["col2"].ToString();
																				}
																			} else {
																				match = Operators.CompareString(tag, "PLIAS_AOI", false);
																				if (match == 0) {
																					//Net Profit as per IAS (if applicable)
																					short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_AOI.Rows.Count - 1))));
																					for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																						if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																							sprITRDetails_Sheet1.RowCount++;
																						}
																						// An empty dtPLIAS_AOI leaves the two blank starting
																						// rows untouched.
																						sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_AOI.Rows[row]["col1"].ToString();
																						sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_AOI.Rows[row]["col2"].ToString();
																					}
																				} else {
																					match = Operators.CompareString(tag, "PL_OthEx", false);
																					if (match == 0) {
																						//Details for Expenditures
																						short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_OthEx.Rows.Count - 1))));
																						for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																							if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																								sprITRDetails_Sheet1.RowCount++;
																							}
																							// col1 and col2 only; any further columns in the
																							// table are not shown.
																							sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthEx.Rows[row]["col1"].ToString();
																							sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthEx.Rows[row]["col2"].ToString();
																						}
																					} else {
																						match = Operators.CompareString(tag, "PLIAS_OthEx", false);
																						if (match == 0) {
																							//Details for Expenditures  (if applicable)
																							short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_OthEx.Rows.Count - 1))));
																							for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																								if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																									sprITRDetails_Sheet1.RowCount++;
																								}
																								sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_OthEx.Rows[row]["col1"].ToString();
																								sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_OthEx.Rows[row]["col2"].ToString();
																							}
																						} else {
																							match = Operators.CompareString(tag, "PL_BadD", false);
																							if (match == 0) {
																								//Details of Bad Debt as per Books.
																								short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_BadD.Rows.Count - 1))));
																								for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																									if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																										sprITRDetails_Sheet1.RowCount++;
																									}
																									// Sheet columns 0 and 1 are written for each table
																									// row.
																									sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_BadD.Rows[row]["col1"].ToString();
																									sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_BadD.Rows[row]["col2"].ToString();
																								}
																							} else {
																								match = Operators.CompareString(tag, "PLIAS_BadD", false);
																								if (match == 0) {
																									//Details of Bad Debt as per IAS (if applicable)
																									short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_BadD.Rows.Count - 1))));
																									for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																										if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																											sprITRDetails_Sheet1.RowCount++;
																										}
																										// The growth test ran just before these writes, so
																										// the row being written always exists in the sheet.
																										sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_BadD.Rows[row]["col1"].ToString();
																										sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_BadD.Rows[row]["col2"].ToString();
																									}
																								} else {
																									match = Operators.CompareString(tag, "PLIAS_ItemsRecls", false);
																									if (match == 0) {
																										// A two-column list for dtPLIAS_ItemsRecls. This tag
																										// has no PL_ counterpart in the chain.
																										short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_ItemsRecls.Rows.Count - 1))));
																										for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																											if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																												sprITRDetails_Sheet1.RowCount++;
																											}
																											// col1 and col2 go into sheet columns 0 and 1.
																											sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_ItemsRecls.Rows[row]["col1"].ToString();
																											sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_ItemsRecls.Rows[row]["col2"].ToString();
																										}
																									} else {
																										match = Operators.CompareString(tag, "PLIAS_ItemsNotRecls", false);
																										if (match == 0) {
																											// A two-column list for dtPLIAS_ItemsNotRecls,
																											// shaped like the branch above.
																											short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_ItemsNotRecls.Rows.Count - 1))));
																											for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																												if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																													sprITRDetails_Sheet1.RowCount++;
																												}
																												// As elsewhere, DBNull values show as empty cells.
																												sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_ItemsNotRecls.Rows[row]["col1"].ToString();
																												sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_ItemsNotRecls.Rows[row]["col2"].ToString();
																											}
																										} else {
																											match = Operators.CompareString(tag, "PL_OthBadD", false);
																											if (match == 0) {
																												//Details of Other Bad Debt
																												short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_OthBadD.Rows.Count - 1))));
																												for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																													if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																														sprITRDetails_Sheet1.RowCount++;
																													}
																													// col1 to col10 map to sheet columns 0 to 9, so the
																													// sheet must already have at least ten columns for
																													// this tag.
																													sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthBadD.Rows[row]["col1"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthBadD.Rows[row]["col2"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_OthBadD.Rows[row]["col3"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_OthBadD.Rows[row]["col4"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_OthBadD.Rows[row]["col5"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 5].Text = dtPL_OthBadD.Rows[row]["col6"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 6].Text = dtPL_OthBadD.Rows[row]["col7"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 7].Text = dtPL_OthBadD.Rows[row]["col8"].ToString();
																													sprITRDetails_Sheet1.Cells[row, 8].Text = dtPL_OthBadD.Rows[row]["col9"].ToString();
																													// col10 follows the same offset as the others, going
																													// into sheet column 9.
																													sprITRDetails_Sheet1.Cells[row, 9].Text = dtPL_OthBadD.Rows[row]["col10"].ToString();
																												}
																											} else {
																												match = Operators.CompareString(tag, "PLIAS_OthBadD", false);
																												if (match == 0) {
																													//Details of Other Bad Debt as per IAS.
																													short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_OthBadD.Rows.Count - 1))));
																													for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																														if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																															sprITRDetails_Sheet1.RowCount++;
																														}
																														// Ten assignments per row, in column order 0 to 9.
																														sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_OthBadD.Rows[row]["col1"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_OthBadD.Rows[row]["col2"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 2].Text = dtPLIAS_OthBadD.Rows[row]["col3"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 3].Text = dtPLIAS_OthBadD.Rows[row]["col4"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 4].Text = dtPLIAS_OthBadD.Rows[row]["col5"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 5].Text = dtPLIAS_OthBadD.Rows[row]["col6"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 6].Text = dtPLIAS_OthBadD.Rows[row]["col7"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 7].Text = dtPLIAS_OthBadD.Rows[row]["col8"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 8].Text = dtPLIAS_OthBadD.Rows[row]["col9"].ToString();
																														sprITRDetails_Sheet1.Cells[row, 9].Text = dtPLIAS_OthBadD.Rows[row]["col10"].ToString();
																													}
																												} else {
																													match = Operators.CompareString(tag, "PL_44AE", false);
																													if (match == 0) {
																														//Details of Business Income under section 44AE
																														short lastRow = (short) Math.Round(unchecked((double) (checked(dtPL_44AE.Rows.Count - 1))));
																														for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																															if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																sprITRDetails_Sheet1.RowCount++;
																															}
																															// Sheet columns 0 to 4 are filled, and the growth
																															// test keeps one blank row after the data.
																															sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_44AE.Rows[row]["col1"].ToString();
																															sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_44AE.Rows[row]["col2"].ToString();
																															sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_44AE.Rows[row]["col3"].ToString();
																															sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_44AE.Rows[row]["col4"].ToString();
																															sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_44AE.Rows[row]["col5"].ToString();
																														}
																													} else {
																														match = Operators.CompareString(tag, "PLIAS_44AE", false);
																														if (match == 0) {
																															//Details of Business Income under section 44AE
																															short lastRow = (short) Math.Round(unchecked((double) (checked(dtPLIAS_44AE.Rows.Count - 1))));
																															for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																	sprITRDetails_Sheet1.RowCount++;
																																}
																																// With three table rows, the sheet ends at four
																																// rows, and only columns 0 to 4 of rows 0 to 2 are
																																// written.
																																sprITRDetails_Sheet1.Cells[row, 0].Text = dtPLIAS_44AE.Rows[row]["col1"].ToString();
																																sprITRDetails_Sheet1.Cells[row, 1].Text = dtPLIAS_44AE.Rows[row]["col2"].ToString();
																																sprITRDetails_Sheet1.Cells[row, 2].Text = dtPLIAS_44AE.Rows[row]["col3"].ToString();
																																sprITRDetails_Sheet1.Cells[row, 3].Text = dtPLIAS_44AE.Rows[row]["col4"].ToString();
																																sprITRDetails_Sheet1.Cells[row, 4].Text = dtPLIAS_44AE.Rows[row]["col5"].ToString();
																															}
																														} else {
																															match = Operators.CompareString(tag, "BP_Exempt", false);
																															if (match == 0) {
																																//Details of Exempt Income
																																short lastRow = (short) Math.Round(unchecked((double) (checked(dtBP_Exempt.Rows.Count - 1))));
																																for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																	if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																		sprITRDetails_Sheet1.RowCount++;
																																	}
																																	// col1 and col2 go into sheet columns 0 and 1.
																																	sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
																																	sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
																																}
																															} else {
																																match = Operators.CompareString(tag, "BP_IncCredited", false);
																																if (match == 0) {
																																	//Deemed.Incme Credited to Book
																																	sprITRDetails_Sheet1.RowCount = 2;
																																	// Row 0 carries the first label and row 1 the
																																	// second. Table values are matched to these lines by
																																	// row position.
																																	sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
																																	sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
																																	// This loop has no growth test, so table row 0 fills
																																	// the first labelled line and table row 1 the
																																	// second. The table is expected to hold at most two
																																	// rows.
																																	short lastRow = (short) Math.Round(unchecked((double) (checked(dtBP_IncCredited.Rows.Count - 1))));
																																	for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																		// Only col2 is read, into sheet column 1. Column 0
																																		// keeps the fixed labels.
																																		sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
																																	}
																																} else {
																																	match = Operators.CompareString(tag, "OL_Sale", false);
																																	if (match == 0) {
																																		//Sales
																																		short lastRow = (short) Math.Round(unchecked((double) (checked(dtOL_Sale.Rows.Count - 1))));
																																		for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																			if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																				sprITRDetails_Sheet1.RowCount++;
																																			}
																																			// col1 and col2 go into sheet columns 0 and 1, with
																																			// one trailing blank row for two or more table rows.
																																			sprITRDetails_Sheet1.Cells[row, 0].Text = dtOL_Sale.Rows[row]["col1"].ToString();
																																			sprITRDetails_Sheet1.Cells[row, 1].Text = dtOL_Sale.Rows[row]["col2"].ToString();
																																		}
																																	} else {
																																		match = Operators.CompareString(tag, "OL_RecOth", false);
																																		if (match == 0) {
																																			//Income from sources different from Business and Profession
																																			short lastRow = (short) Math.Round(unchecked((double) (checked(dtOL_RecOth.Rows.Count - 1))));
																																			for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																				if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																					sprITRDetails_Sheet1.RowCount++;
																																				}
																																				// Sheet columns 0 to 2 are written for each table
																																				// row.
																																				sprITRDetails_Sheet1.Cells[row, 0].Text = dtOL_RecOth.Rows[row]["col1"].ToString();
																																				sprITRDetails_Sheet1.Cells[row, 1].Text = dtOL_RecOth.Rows[row]["col2"].ToString();
																																				sprITRDetails_Sheet1.Cells[row, 2].Text = dtOL_RecOth.Rows[row]["col3"].ToString();
																																			}
																																		} else {
																																			match = Operators.CompareString(tag, "OL_Payment", false);
																																			if (match == 0) {
																																				// Last name in the chain. If this also fails, no
																																				// table is read and the sheet keeps its two blank
																																				// rows.
																																				short lastRow = (short) Math.Round(unchecked((double) (checked(dtOL_Payment.Rows.Count - 1))));
																																				for (row = 0; row <= lastRow; row = checked((short) unchecked(row + 1))) {
																																					if (Conversions.ToDouble(Conversions.ToString(row)) >= Conversions.ToDouble(Conversions.ToString(checked(sprITRDetails_Sheet1.RowCount - 1)))) {
																																						sprITRDetails_Sheet1.RowCount++;
																																					}
																																					// Two columns, col1 and col2, into sheet columns 0
																																					// and 1.
																																					sprITRDetails_Sheet1.Cells[row, 0].Text = dtOL_Payment.Rows[row]["col1"].ToString();
																																					sprITRDetails_Sheet1.Cells[row, 1].Text = dtOL_Payment.Rows[row]["col2"].ToString();
																																				}
																																			}
																																		}
																																	}
																																}
																															}
																														}
																													}
																												}
																											}
																										}
																									}
																								}
																							}
																						}
																					}
																				}
																			}
																		}
																	}
																}
															}
														}
													}
												}
											}
										}
									}
								}
							}
						}
					}
				}
			}
			// The sheet's change handler is called directly, with null for both sender and event
			// arguments. It runs once after filling, on every path through the chain, including
			// when no tag matched.
			sprITRDetails_Change(null, null);
			
		}
	}
}
