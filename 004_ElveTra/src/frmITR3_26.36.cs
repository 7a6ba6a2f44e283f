/*
 * Loads one assessee's saved return data for the current assessment year into this form's controls
 * and spread grids. It runs several queries through Connect.GetTable, each built from
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and also reads the dtAssesseeInfo and
 * TPITRMod1.dtOption tables, which are not queried here. After the header, address, bank,
 * residency, director and share data, it calls the form's per-schedule Fill and recalculation
 * methods in a fixed order, because later steps read grid cells that earlier ones fill.
 * TPITRMod1.strsql is shared and overwritten before every query, and the loop index intM is a
 * field rather than a local. Any exception stops the fill and is passed to ClsError, so controls
 * filled before the failure keep their values.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads the database into the form; it takes no arguments and returns nothing, working
		/// only through form fields, controls and module state.
		/// </summary>
		private void FillFromDataBase()
		{

			// rw and rwf are the next free rows in the domestic and foreign bank grids. Both loops
			// below share them, so SchBBank rows are appended after the Bank rows. Later, rw is
			// reused as a plain loop index for the director, share and proviso grids.
			short rw = 0;
			short rwf = 0;
			short i;
			try
			{

				// The combo mirrors the blnNewTaxRegime field; the same field later decides which
				// deduction schedules are filled.
				if (blnNewTaxRegime == true)
				{
					cboNewTaxRegime.Text = "Yes";
				}
				else
				{
					cboNewTaxRegime.Text = "No";
				}

				// The number is concatenated unquoted and the AY inside quotes, so strAY must hold
				// the year text exactly as stored in Form10IEADetls.
				TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

				// These selections are cleared first, so when no Form10IEA row exists the three
				// combos do not keep an earlier selection.
				cbo1.SelectedIndex = -1;
				cbo2.SelectedIndex = -1;
				cbo3.SelectedIndex = -1;

				{
					DataTable dtForm10IEA = Connect.GetTable(TPITRMod1.strsql);
					if (dtForm10IEA.Rows.Count > 0)
					{
						// Only "Yes", "No" and "NA" are mapped; any other stored value leaves
						// cboOutNewTax as it was.
						switch (dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC"].ToString())
						{
							case "Yes":
								{
									cboOutNewTax.Text = "Yes";
									break;
								}

							case "No":
								{
									cboOutNewTax.Text = "No";
									break;
								}

							case "NA":
								{
									cboOutNewTax.Text = "NA";
									break;
								}
						}
						cboAY1.Text = dtForm10IEA.Rows[0]["cboAY1"].ToString();
						txtForm10IEAAckNo.Text = dtForm10IEA.Rows[0]["Form10IEAAckno"].ToString();
						cboAY2.Text = dtForm10IEA.Rows[0]["cboAY2"].ToString();
						cbo1.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC1"].ToString();
						txtForm10IEAAckNo1.Text = dtForm10IEA.Rows[0]["Form10IEAAckno1"].ToString();
						cbo2.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC2"].ToString();
						mskForm10IEADate2.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate2"].ToString();
						txtForm10IEAAckNo2.Text = dtForm10IEA.Rows[0]["Form10IEAAckno2"].ToString();
						cbo3.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC3"].ToString();
						mskForm10IEADate3.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate3"].ToString();
						txtForm10IEAAckNo3.Text = dtForm10IEA.Rows[0]["Form10IEAAckno3"].ToString();
					}
					else
					{
						// With no saved Form10IEA row, the outside-new-regime answer defaults to
						// "No" and the remaining Form10IEA fields are not touched.
						cboOutNewTax.Text = "No";
					}
					dtForm10IEA.Dispose();
					if (dtAssesseeInfo.Rows.Count > 0)
					{
						txtFirstName.Text = dtAssesseeInfo.Rows[0]["FirstName"].ToString();
						txtMiddleName.Text = dtAssesseeInfo.Rows[0]["MiddleName"].ToString();
						txtLastName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
						cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
						txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
						mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
						cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
						// HUF returns are verified by the authorised person from the Auth*
						// columns. Every other status uses either the representative or the
						// assessee.
						if (cboStatus.Text == "HUF")
						{
							txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
							txtFullName.Text = dtAssesseeInfo.Rows[0]["AuthName"].ToString();
							txtFatherName.Text = dtAssesseeInfo.Rows[0]["AuthFName"].ToString();
							mskFormDate.Text = Strings.Format(System.DateTime.Now.Date, "dd/MM/yyyy");
							// An empty AuthCap gives "K-Karta". A stored "Karta" is first copied
							// as is and then normalised to "K-Karta" by the next check.
							cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
							if (cboCapacity.Text == "Karta")
							{
								cboCapacity.Text = "K-Karta";
							}
							// The exemption slab in module state is set to 250000 only on the HUF
							// path; the other branch leaves it to CheckSeniorCitizen or to earlier
							// state.
							TPITRMod1.dblExemptionSlab = 250000;
						}
						else
						{
							// Must follow the assignments of mskDOB and cboResStatus, because it
							// reads their text together with the AY.
							Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);

							// RepFlag is compared as the text "True", so any other value,
							// including an empty one, selects the assessee's own name, father's
							// name and PAN.
							if (dtAssesseeInfo.Rows[0]["RepFlag"].ToString() == "True")
							{
								txtFullName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
								txtFatherName.Text = dtAssesseeInfo.Rows[0]["RepfatherName"].ToString();
								txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
							}
							else
							{
								txtFullName.Text = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString();
								txtFatherName.Text = dtAssesseeInfo.Rows[0]["FatherName"].ToString();
								txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
							}
							mskFormDate.Text = Strings.Format(System.DateTime.Now.Date, "dd/MM/yyyy");
							// Same defaulting as the HUF branch, but an empty AuthCap becomes
							// "S-Self".
							cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
						}
						// Each option key is looked up with DataTable.Select, and the first
						// matching KeyValue is used. A missing key leaves its text box unchanged.
						if (TPITRMod1.dtOption.Rows.Count > 0)
						{
							if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
							{
								txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
							}
							if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
							{
								txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
							}
							if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
							{
								txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
								// The ERI box is only ever checked here, never cleared, and only
								// when the stored ERI name is non-blank after trimming.
								if (txtIntemediaryName.Text.Trim() != "")
								{
									chkERI.Checked = true;
								}
							}
							if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
							{
								txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
							}
						}
						// An empty or "False" ResAddressFlag takes the primary address from the
						// PA* columns; any other value takes it from the RA* columns.
						if (dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString() == "" | dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString() == "False")
						{
							txtAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
							txtAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
							txtAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
							txtAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
							txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
							txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
							cboState.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
							txtSTDCode.Text = dtAssesseeInfo.Rows[0]["PASTDCode"].ToString();
							txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["PAPhone"].ToString();
						}
						else
						{
							txtAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
							txtAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
							txtAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
							txtAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
							txtCity.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
							txtPIN.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
							cboState.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
							txtSTDCode.Text = dtAssesseeInfo.Rows[0]["RASTDCode"].ToString();
							txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["RAPhone"].ToString();
						}

						txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
						txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
						txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());

						txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());

						// A blank or whitespace-only CountryName falls back to "India"; the same
						// rule is repeated for the secondary country below.
						if (((string)Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString())) != "")
						{
							cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
						}
						else
						{
							cboCountry.Text = "India";
						}


						// The secondary address type defaults to index 0. It switches to 1 only
						// when RAFlat, RAArea, RATown and RAState are all non-empty, and in that
						// case the RA* columns fill the secondary fields; otherwise the PA*
						// columns do.
						cboSecAdd.SelectedIndex = 0;

						if (dtAssesseeInfo.Rows[0]["RAFlat"].ToString() != "" & dtAssesseeInfo.Rows[0]["RAArea"].ToString() != "" & dtAssesseeInfo.Rows[0]["RATown"].ToString() != "" & dtAssesseeInfo.Rows[0]["RAState"].ToString() != "")
						{
							txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
							txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
							txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
							txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
							txtCity1.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
							txtPIN1.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
							cboState1.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
							txtZipCode1.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();

							if (((string)Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString())) != "")
							{
								cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
							}
							else
							{
								cboCountry1.Text = "India";
							}

							cboSecAdd.SelectedIndex = 1;
						}
						else
						{
							txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
							txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
							txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
							txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
							txtCity1.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
							txtPIN1.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
							cboState1.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
							txtZipCode1.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();

							if (((string)Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString())) != "")
							{
								cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
							}
							else
							{
								cboCountry1.Text = "India";
							}

						}

						// Representative contact details are loaded only when RepFlag is "True";
						// otherwise only the combo is set to "No".
						if (dtAssesseeInfo.Rows[0]["RepFlag"].ToString() == "True")
						{
							cboRep.Text = "Yes";
							txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
							txtRepContNo.Text = dtAssesseeInfo.Rows[0]["RepMobNo"].ToString();
							txtRepEmail.Text = dtAssesseeInfo.Rows[0]["RepEmailID"].ToString();
						}
						else
						{
							cboRep.Text = "No";
						}


						cboFiiFpiFlag.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
						txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
					}
					txtLEIno.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
					mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();

					DataTable dtBank = new DataTable();
					TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";

					dtBank = Connect.GetTable(TPITRMod1.strsql);
					// A Bank row whose SWIFTCode text is longer than 2 characters goes to the
					// foreign grid, and all other rows go to the domestic grid. Each grid grows
					// once its cursor reaches RowCount - 1, which keeps a trailing blank row. For
					// example, with RowCount 3 and rwf 2, RowCount becomes 4 before row 2 is
					// written.
					for (i = 0; i <= dtBank.Rows.Count - 1; i++)
					{
						if (Strings.Len(dtBank.Rows[i]["SWIFTCode"].ToString()) > 2)
						{
							if (rwf >= sprBankForeign_Sheet1.RowCount - 1)
							{
								sprBankForeign_Sheet1.RowCount += 1;
							}
							sprBankForeign_Sheet1.Cells[rwf, 0].Text = ((string)Strings.Trim(dtBank.Rows[i]["SWIFTCode"].ToString()));
							sprBankForeign_Sheet1.Cells[rwf, 1].Text = dtBank.Rows[i]["BankName"].ToString();
							sprBankForeign_Sheet1.Cells[rwf, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
							sprBankForeign_Sheet1.Cells[rwf, 3].Text = dtBank.Rows[i]["CountryName"].ToString();

							rwf = (short)(rwf + 1);
						}
						else
						{
							if (rw >= sprSchBA_Sheet1.RowCount - 1)
							{
								sprSchBA_Sheet1.RowCount += 1;
							}
							sprSchBA_Sheet1.Cells[rw, 0].Text = ((string)Strings.Trim(dtBank.Rows[i]["IFSCCode"].ToString()));
							sprSchBA_Sheet1.Cells[rw, 1].Text = dtBank.Rows[i]["BankName"].ToString();
							sprSchBA_Sheet1.Cells[rw, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
							sprSchBA_Sheet1.Cells[rw, 4].Text = dtBank.Rows[i]["AccountType"].ToString();
							// With exactly one Bank row, column 3 is "Yes" whatever its ECS value.
							// With more rows, only ECS "Y" gives "Yes". The count covers all Bank
							// rows, foreign ones included.
							if (dtBank.Rows.Count == 1)
							{
								sprSchBA_Sheet1.Cells[rw, 3].Text = "Yes";
							}
							else if (dtBank.Rows[i]["ECS"].ToString() == "Y")
							{
								sprSchBA_Sheet1.Cells[rw, 3].Text = "Yes";
							}
							else
							{
								sprSchBA_Sheet1.Cells[rw, 3].Text = "No";
							}
							rw = (short)(rw + 1);
						}
					}
					// SchBBank rows continue the same rw and rwf cursors. Here the SWIFT code is
					// trimmed before its length is tested, and both grids are grown as needed on
					// every row, whichever grid the row is written to.
					TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";

					var dt = new DataTable();
					dt = Connect.GetTable(TPITRMod1.strsql);
					if (dt.Rows.Count > 0)
					{
						// intM is a form field, so this loop leaves it at the SchBBank row count
						// for any later code that reads it.
						for (intM = 0; intM <= dt.Rows.Count - 1; intM++)
						{
							if (rw >= sprSchBA_Sheet1.RowCount - 1)
							{
								sprSchBA_Sheet1.RowCount += 1;
							}
							if (rwf >= sprBankForeign_Sheet1.RowCount - 1)
							{
								sprBankForeign_Sheet1.RowCount += 1;
							}

							if (Strings.Len(Strings.Trim(dt.Rows[intM]["SWIFTCode"].ToString())) > 2)
							{
								sprBankForeign_Sheet1.Cells[rwf, 0].Text = ((string)Strings.Trim(dt.Rows[intM]["SWIFTCode"].ToString()));
								sprBankForeign_Sheet1.Cells[rwf, 1].Text = dt.Rows[intM]["BankName"].ToString();
								sprBankForeign_Sheet1.Cells[rwf, 3].Text = dt.Rows[intM]["AccountNumber"].ToString();
								sprBankForeign_Sheet1.Cells[rwf, 2].Text = dt.Rows[intM]["CountryName"].ToString();

								rwf = (short)(rwf + 1);
							}
							else
							{
								sprSchBA_Sheet1.Cells[rw, 0].Text = dt.Rows[intM]["IFSC"].ToString();
								sprSchBA_Sheet1.Cells[rw, 1].Text = dt.Rows[intM]["BankName"].ToString();
								sprSchBA_Sheet1.Cells[rw, 2].Text = dt.Rows[intM]["AccountNumber"].ToString();
								// For SchBBank rows, column 4 receives BalanceAmount, and column 3
								// is "Yes" only when SchBBank has a single row.
								sprSchBA_Sheet1.Cells[rw, 4].Text = dt.Rows[intM]["BalanceAmount"].ToString();
								if (dt.Rows.Count == 1)
								{
									sprSchBA_Sheet1.Cells[rw, 3].Text = "Yes";
								}
								else
								{
									sprSchBA_Sheet1.Cells[rw, 3].Text = "No";
								}
								rw = (short)(rw + 1);
							}
						}
					}
					// rw now counts the domestic rows written from both tables. The flag is set to
					// "Yes" when there is at least one, and it is never set to "No" here.
					if (rw > 0)
					{
						cboBankFlag.Text = "Yes";
					}

					// The sub-residential status is loaded only for non-HUF assessees, from the
					// year's Ass_ResidentStatus row.
					if (cboStatus.Text != "HUF")
					{

						TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
						dtBank = new DataTable();
						dtBank = Connect.GetTable(TPITRMod1.strsql);
						if (dtBank.Rows.Count > 0)
						{
							if (dtBank.Rows[0]["SubResStatus"].ToString() != "")
							{
								// Known section texts map to combo index 0 or 1, and any other
								// text maps to 0. For example, "section 6(1)(c)" gives 1 and
								// "section 6(6)(a)" gives 0.
								switch (dtBank.Rows[0]["SubResStatus"].ToString())
								{
									case "section 6(1)(a)":
										{
											cboSubResident.SelectedIndex = 0;
											break;
										}

									case "section 6(1)(c)":
										{
											cboSubResident.SelectedIndex = 1;
											break;
										}

									case "section 6(6)(a)":
										{
											cboSubResident.SelectedIndex = 0;
											break;
										}

									case "729 Days section 6(6)(a)":
										{
											cboSubResident.SelectedIndex = 1;
											break;
										}

									default:
										{
											cboSubResident.SelectedIndex = 0;
											break;
										}
								}
							}
							else
							{
								cboSubResident.SelectedIndex = 0;
							}
							// The four non-resident jurisdiction, TIN and period fields are copied
							// from the same row as text.
							cboNonResJuri.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtBank.Rows[0]["Non_Res_Juri"].ToString()), "", dtBank.Rows[0]["Non_Res_Juri"].ToString()));
							txtNonResTIN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtBank.Rows[0]["Non_Res_TIN"].ToString()), "", dtBank.Rows[0]["Non_Res_TIN"].ToString()));
							txtNonResPeriod.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtBank.Rows[0]["Non_Res_POI_TotPeriod"].ToString()), "", dtBank.Rows[0]["Non_Res_POI_TotPeriod"].ToString()));
							txtNonResTIN2.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtBank.Rows[0]["Non_Res_POI_TIN"].ToString()), "", dtBank.Rows[0]["Non_Res_POI_TIN"].ToString()));
						}
						// Ensures a selection even when no Ass_ResidentStatus row exists, so the
						// combo is never left at -1.
						if (cboSubResident.SelectedIndex == -1)
						{
							cboSubResident.SelectedIndex = 0;
						}
					}

					// Presets both combos when the assessee is not a director. Both are set again
					// from their grid contents after the grids are loaded.
					if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() == "No")
					{
						cboUnlisted.Text = "No";
						cboDirector.Text = "No";
					}


					TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";

					dtBank.Clear();
					dtBank = Connect.GetTable(TPITRMod1.strsql);
					// Director rows are written in RowID order starting at grid row 0, and the
					// grid grows with the same trailing-row rule as the bank grids.
					for (rw = 0; rw <= dtBank.Rows.Count - 1; rw++)
					{
						if (rw >= sprDirector_Sheet1.RowCount - 1)
						{
							sprDirector_Sheet1.RowCount += 1;
						}
						sprDirector_Sheet1.Cells[rw, 0].Text = dtBank.Rows[rw]["DirName"].ToString();
						sprDirector_Sheet1.Cells[rw, 1].Text = dtBank.Rows[rw]["ComType"].ToString();
						sprDirector_Sheet1.Cells[rw, 2].Text = dtBank.Rows[rw]["DirPAN"].ToString();
						sprDirector_Sheet1.Cells[rw, 3].Text = dtBank.Rows[rw]["ShareType"].ToString();
						sprDirector_Sheet1.Cells[rw, 4].Text = dtBank.Rows[rw]["DirDIN"].ToString();
					}
					// The combo answer comes from whether the grid has any non-empty row, not from
					// the query's row count.
					if (sprDirector_Sheet1.NonEmptyRowCount > 0)
					{
						cboDirector.Text = "Yes";
					}
					else
					{
						cboDirector.Text = "No";
					}

					TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";

					dtBank.Clear();
					dtBank = Connect.GetTable(TPITRMod1.strsql);
					for (rw = 0; rw <= dtBank.Rows.Count - 1; rw++)
					{
						if (rw >= sprUnlisted_Sheet1.RowCount - 1)
						{
							sprUnlisted_Sheet1.RowCount += 1;
						}
						sprUnlisted_Sheet1.Cells[rw, 0].Text = dtBank.Rows[rw]["ComName"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 1].Text = dtBank.Rows[rw]["ComType"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 2].Text = dtBank.Rows[rw]["ComPAN"].ToString();
						// From column 3 onwards the share figures are stored as cell Values in
						// string form, not through Text.
						sprUnlisted_Sheet1.Cells[rw, 3].Value = dtBank.Rows[rw]["OP_Shares"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 4].Value = dtBank.Rows[rw]["OP_CostAqu"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 5].Value = dtBank.Rows[rw]["Acq_Shares"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 6].Value = dtBank.Rows[rw]["Acq_Date"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 7].Value = dtBank.Rows[rw]["Acq_FVPS"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 8].Value = dtBank.Rows[rw]["Acq_IssuePriceShare"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 9].Value = dtBank.Rows[rw]["Acq_PurchasePrice"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 10].Value = dtBank.Rows[rw]["ST_Shares"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 11].Value = dtBank.Rows[rw]["ST_SalesPrice"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 12].Value = dtBank.Rows[rw]["CB_Shares"].ToString();
						sprUnlisted_Sheet1.Cells[rw, 13].Value = dtBank.Rows[rw]["CB_Acquisition"].ToString();
					}
					if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
					{
						cboUnlisted.Text = "Yes";
					}
					else
					{
						cboUnlisted.Text = "No";
					}

					// Ass_ResidentStatus is read again, this time for every status, HUF included,
					// to load the Yes/No disclosures and their amounts.
					TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

					dtBank = new DataTable();
					dtBank = Connect.GetTable(TPITRMod1.strsql);
					if (dtBank.Rows.Count > 0)
					{
						cboSevenProvo.Text = dtBank.Rows[0]["SevenProvo139YN"].ToString();
						cboDiposited1Crore.Text = dtBank.Rows[0]["Deposited1CroreYN"].ToString();
						txtDiposited1Crore.Text = dtBank.Rows[0]["Deposited1CroreAmt"].ToString();
						cboTravelExpenses.Text = dtBank.Rows[0]["TravelExpensesYN"].ToString();
						txtTravelExpenses.Text = dtBank.Rows[0]["TravelExpensesAmt"].ToString();
						cboElectric.Text = dtBank.Rows[0]["ElectricYN"].ToString();
						txtElectric.Text = dtBank.Rows[0]["ElectricAmt"].ToString();

						cboclauseiv7provisio139i.Text = dtBank.Rows[0]["clauseiv7provisio139i"].ToString();
						// The clause (iv) seventh-proviso detail rows are loaded only when the
						// stored answer is exactly "Yes"; otherwise the grid is left untouched.
						if (cboclauseiv7provisio139i.Text == "Yes")
						{
							TPITRMod1.strsql = "select * from ClauseivSeventhProviso where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
							dtBank = new DataTable();
							dtBank = Connect.GetTable(TPITRMod1.strsql);
							for (rw = 0; rw <= dtBank.Rows.Count - 1; rw++)
							{
								if (rw >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
								{
									sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
								}
								sprclauseiv7provisio139iType_Sheet1.Cells[rw, 0].Text = dtBank.Rows[rw]["Nature"].ToString();
								sprclauseiv7provisio139iType_Sheet1.Cells[rw, 1].Value = dtBank.Rows[rw]["clauseamt"].ToString();
							}

						}

					}

					// An empty seven-proviso answer, including the case with no Ass_ResidentStatus
					// row, defaults to "No".
					if (cboSevenProvo.Text == "")
					{
						cboSevenProvo.Text = "No";
					}
					dtBank.Dispose();


					// The schedule fills run in a fixed order. HRACalculation follows the salary
					// fill, and the business-income combo is reset to "No" before FillScheduleBP,
					// which may change it.
					FillScheduleSalary_HP_OS();
					HRACalculation();
					FillScheduleBS();
					FillSchedulePL();
					cboIsBusinessIncome.Text = "No";
					FillScheduleBP();

					FillScheduleCG();
					// Runs the capital-gains set-off handler with null arguments so the grid is
					// recalculated before its total cell at row 7, column 9 is copied.
					// Conversion.Val turns a non-numeric cell into 0.
					sprCGSetOffLOsses_Change(null, null);
					txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value)));

					FillExemptIncome();
					FillScheduleCYLA_BFLA_CFL_UD();
					// BPSetOff takes the business-profit figure from row 100, column 5 of the BP
					// grid, so FillScheduleBP must already have run.
					BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[100, 5].Value));

					FillSchedule_SI_SPI_IP();

					FillDepreciation();
					FillDeductionDetails();
					// Donations, 80CCE and the 80E/80EE/80EEA/80EEB deductions are loaded only
					// under the old regime. 80GGC, 80DD and 80U are loaded under either regime.
					if (blnNewTaxRegime == false)
					{
						FillDonations();
						Fill80CCEDetails();
						FillDeduction80E_80EE_80EEA_80EEB_Details();
					}
					FillDeduction80GGC_80DD_80U();

					FillOtherSchedule();
					FillScheduleTDS();
					FillAuditorDetails_OI_QD();
					FillAMT_AMTC();
					// Under the new regime, by either the field or the combo, the deemed total
					// income under 115JC is zeroed before FillTaxDetails computes the tax.
					if ((blnNewTaxRegime == true) | (cboNewTaxRegime.Text == "Yes"))
					{
						txtDeemedTot115JC.Text = Conversions.ToString(0);
					}
					FillTaxDetails();
					FillITRDueDate();

					// Finally recalculates the other-exempt-income grid through its change
					// handler, called with null arguments.
					sprOtherExemptDetails_Change(null, null);
				}
			}
			catch (Exception ex)
			{
				// Errors are reported and logged under a fixed name and not rethrown, so the
				// caller cannot tell that the fill stopped partway.
				ClsError.ReportErrors();
				string strName = "ITeR - FillFromDataBase";
				ClsError.LogError(ref strName);
			}
		}
	}
}
