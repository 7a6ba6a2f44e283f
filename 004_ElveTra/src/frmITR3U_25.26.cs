/*
 * Loads one assessee's saved return data for the current assessment year into this ITR form.
 * FillFromDataBase takes the assessee number, year and option table from TPITRMod1, and the
 * assessee row from the form's dtAssesseeInfo table. It fills the header, address, bank,
 * residency, director and unlisted-share controls, then calls the schedule fill methods in a fixed
 * order. Where a query embeds the assessment year, the year goes through EscapeSqlLiteral.
 * Fill80CCEDetails rebuilds the 80C grid and then fires its change handler. Both methods catch
 * every exception and pass it to ClsError.
 */
#pragma warning disable IDE1006 // Naming Styles
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Doubles each single quote so the value can sit inside a quoted SQL literal: ab'c becomes
		/// ab''c, and null becomes an empty string.
		/// </summary>
		private static string EscapeSqlLiteral(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		/// <summary>
		/// The order of steps matters: cboStatus and the residence fields are set before the code
		/// that branches on them, and the schedule fills run only after all header data is in
		/// place.
		/// </summary>
		private void FillFromDataBase()
		{
			short intRowIndex, intRowIndexFRN;
			try
			{
				// cboNewTaxRegime mirrors blnNewTaxRegime; later steps read either one to skip the
				// old-regime deductions and to zero the 115JC total.
				if (blnNewTaxRegime)
				{
					cboNewTaxRegime.Text = "Yes";
				}
				else
				{
					cboNewTaxRegime.Text = "No";
				}


				TPITRMod1.strsql = string.Concat(new string[]
				{
				"select * from Form10IEADetls where AssesseeNo=",
				TPITRMod1.intAssesseeNo.ToString(),
				" and AY='",
				EscapeSqlLiteral(TPITRMod1.strAY),
				"'"
				});

				// Clears the three opt-out combos first, so when no Form10IEADetls row exists they
				// stay empty instead of keeping an earlier selection.
				cbo1.SelectedIndex = -1;
				cbo2.SelectedIndex = -1;
				cbo3.SelectedIndex = -1;

				DataTable dtForm10IEA = Connect.GetTable(TPITRMod1.strsql);
				if (dtForm10IEA.Rows.Count > 0)
				{
					// Maps the stored answer onto three choices: "Yes-within the due date" becomes
					// Yes, both "Yes-but beyond the due date" and "No" become No, and "NA" stays
					// NA. Any other stored value leaves cboOutNewTax as it was.
					switch (dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC"].ToString())
					{
						case "Yes-within the due date":
							{
								cboOutNewTax.Text = "Yes";
								break;
							}

						case "Yes-but beyond the due date":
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

					mskForm10IEADate.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate"].ToString();
					txtForm10IEAAckNo.Text = dtForm10IEA.Rows[0]["Form10IEAAckno"].ToString();

					cbo1.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC1"].ToString();

					mskForm10IEADate1.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate1"].ToString();
					txtForm10IEAAckNo1.Text = dtForm10IEA.Rows[0]["Form10IEAAckno1"].ToString();

					cbo2.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC2"].ToString();

					mskForm10IEADate2.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate2"].ToString();
					txtForm10IEAAckNo2.Text = dtForm10IEA.Rows[0]["Form10IEAAckno2"].ToString();

					cbo3.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC3"].ToString();

					mskForm10IEADate3.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate3"].ToString();
					txtForm10IEAAckNo3.Text = dtForm10IEA.Rows[0]["Form10IEAAckno3"].ToString();

					// Both branches select the first opt-out method entry.
					cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
				}
				else
				{
					cboOutNewTax.Text = "No";
					cboOutNewTax1.Text = "No";
					cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
				}
				dtForm10IEA.Dispose();

				// dtAssesseeInfo is read here but never loaded by this method.
				if (dtAssesseeInfo.Rows.Count > 0)
				{
					txtFirstName.Text = dtAssesseeInfo.Rows[0]["FirstName"].ToString();
					txtMiddleName.Text = dtAssesseeInfo.Rows[0]["MiddleName"].ToString();
					txtLastName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
					cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
					txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
					mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
					cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();

					// For an HUF, the verification fields come from the Auth* columns. An empty
					// AuthCap defaults to "K-Karta", and a stored "Karta" is rewritten to
					// "K-Karta". The shared exemption slab is set to 250000.
					if (cboStatus.Text == "HUF")
					{
						txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
						txtFullName.Text = dtAssesseeInfo.Rows[0]["AuthName"].ToString();
						txtFatherName.Text = dtAssesseeInfo.Rows[0]["AuthFName"].ToString();
						mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
						cboCapacity.Text = Conversions.ToString(Interaction.IIf(dtAssesseeInfo.Rows[0]["AuthCap"].ToString() == "", "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
						if (cboCapacity.Text == "Karta")
						{
							cboCapacity.Text = "K-Karta";
						}

						TPITRMod1.dblExemptionSlab = 250000d;
					}
					else
					{
						// Receives the year, DOB and residential status that were just written to
						// the form, so those fields must be filled before this call.
						Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
						// RepFlag is compared with the text "True". When it matches, the
						// verification name, father's name and PAN come from the Rep* columns;
						// otherwise they come from the assessee's own columns.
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

						mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
						// For statuses other than HUF, an empty AuthCap defaults to "S-Self".
						cboCapacity.Text = Conversions.ToString(Interaction.IIf(dtAssesseeInfo.Rows[0]["AuthCap"].ToString() == "", "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));

					}

					// Each option key is looked up with DataTable.Select, and a field is filled
					// only when its key exists. A non-blank ERIName also ticks chkERI.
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

					// An empty or "False" ResAddressFlag selects the PA* address columns; any
					// other value selects the RA* columns.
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

					// A blank country name, after trimming, defaults to India.
					if (Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()) != "")
					{
						cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
					}
					else
					{
						cboCountry.Text = "India";
					}

					txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
					txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();

					// TrimSpaces is applied to the first email, the Aadhaar number, the enrolment
					// id and the zip code; the second email gets only Strings.Trim.
					txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
					txtEmail2.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
					txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());
					txtAadharId.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString());
					txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());
					// The representative fields are filled only when RepFlag is "True"; otherwise
					// cboRep is set to No and those fields are left untouched.
					if (dtAssesseeInfo.Rows[0]["RepFlag"].ToString() == "True")
					{
						cboRep.Text = "Yes";
						txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
						txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
						mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
						cboRepCapacity.Text = dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
					}
					else
					{
						cboRep.Text = "No";
					}

					cboFiiFpiFlag.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
					txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
				}

				// The LEI fields are read from the first assessee row.
				txtLEIno.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
				mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
				var withBlock14 = new DataTable();
				TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "" ?? "";
				withBlock14 = Connect.GetTable(TPITRMod1.strsql);
				intRowIndex = 0;
				intRowIndexFRN = 0;
				var loopTo = (short)(withBlock14.Rows.Count - 1);
				// Bank rows go to one of two grids. A SWIFTCode longer than 2 characters sends the
				// row to the foreign grid; anything shorter, such as an empty value, sends it to
				// the domestic grid. Each grid grows by one row when its index reaches RowCount -
				// 1, which keeps a spare row at the end: with RowCount 3 and index 2, RowCount
				// becomes 4 before row 2 is written.
				for (short intI = 0; intI <= loopTo; intI++)
				{
					if (Strings.Len(withBlock14.Rows[intI]["SWIFTCode"].ToString()) > 2)
					{
						if (intRowIndexFRN >= sprBankForeign_Sheet1.RowCount - 1)
						{
							sprBankForeign_Sheet1.RowCount += 1;
						}

						sprBankForeign_Sheet1.Cells[intRowIndexFRN, 0].Text = Strings.Trim(withBlock14.Rows[intI]["SWIFTCode"].ToString());
						sprBankForeign_Sheet1.Cells[intRowIndexFRN, 1].Text = withBlock14.Rows[intI]["BankName"].ToString();
						sprBankForeign_Sheet1.Cells[intRowIndexFRN, 2].Text = withBlock14.Rows[intI]["AccountNumber"].ToString();
						sprBankForeign_Sheet1.Cells[intRowIndexFRN, 3].Text = withBlock14.Rows[intI]["CountryName"].ToString();

						intRowIndexFRN = (short)(intRowIndexFRN + 1);
					}
					else
					{
						if (intRowIndex >= sprSchBA_Sheet1.RowCount - 1)
						{
							sprSchBA_Sheet1.RowCount += 1;
						}

						sprSchBA_Sheet1.Cells[intRowIndex, 0].Text = Strings.Trim(withBlock14.Rows[intI]["IFSCCode"].ToString());
						sprSchBA_Sheet1.Cells[intRowIndex, 1].Text = withBlock14.Rows[intI]["BankName"].ToString();
						sprSchBA_Sheet1.Cells[intRowIndex, 2].Text = withBlock14.Rows[intI]["AccountNumber"].ToString();
						sprSchBA_Sheet1.Cells[intRowIndex, 4].Text = withBlock14.Rows[intI]["AccountType"].ToString();
						// When the Bank query returns exactly one row, that account is marked Yes
						// whatever its ECS value. Otherwise Yes requires ECS to equal "Y". The
						// count includes foreign rows.
						if (withBlock14.Rows.Count == 1)
						{
							sprSchBA_Sheet1.Cells[intRowIndex, 3].Text = "Yes";
						}
						else if (withBlock14.Rows[intI]["ECS"].ToString() == "Y")
						{
							sprSchBA_Sheet1.Cells[intRowIndex, 3].Text = "Yes";
						}
						else
						{
							sprSchBA_Sheet1.Cells[intRowIndex, 3].Text = "No";
						}

						intRowIndex = (short)(intRowIndex + 1);
					}
				}

				// SchBBank rows are appended after the Bank rows because intRowIndex and
				// intRowIndexFRN carry over. Here column 4 receives BalanceAmount, and column 3 is
				// Yes only when the SchBBank query returns a single row.
				TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "" ?? "";
				var dtSchBBank = new DataTable();
				dtSchBBank = Connect.GetTable(TPITRMod1.strsql);
				if (dtSchBBank.Rows.Count > 0)
				{
					var loopTo1 = (short)(dtSchBBank.Rows.Count - 1);
					for (intM = 0; intM <= loopTo1; intM++)
					{
						// Both grids are checked for growth on every row, before the code knows
						// which grid the row will go into.
						if (intRowIndex >= sprSchBA_Sheet1.RowCount - 1)
						{
							sprSchBA_Sheet1.RowCount += 1;
						}

						if (intRowIndexFRN >= sprBankForeign_Sheet1.RowCount - 1)
						{
							sprBankForeign_Sheet1.RowCount += 1;
						}

						// Unlike the Bank loop, SWIFTCode is trimmed before its length is tested,
						// so a code padded with spaces is judged by its trimmed length.
						if (Strings.Len(Strings.Trim(dtSchBBank.Rows[intM]["SWIFTCode"].ToString())) > 2)
						{
							sprBankForeign_Sheet1.Cells[intRowIndexFRN, 0].Text = Strings.Trim(dtSchBBank.Rows[intM]["SWIFTCode"].ToString());
							sprBankForeign_Sheet1.Cells[intRowIndexFRN, 1].Text = dtSchBBank.Rows[intM]["BankName"].ToString();
							sprBankForeign_Sheet1.Cells[intRowIndexFRN, 2].Text = dtSchBBank.Rows[intM]["AccountNumber"].ToString();
							sprBankForeign_Sheet1.Cells[intRowIndexFRN, 3].Text = dtSchBBank.Rows[intM]["CountryName"].ToString();
							intRowIndexFRN = (short)(intRowIndexFRN + 1);
						}
						else
						{
							sprSchBA_Sheet1.Cells[intRowIndex, 0].Text = dtSchBBank.Rows[intM]["IFSC"].ToString();
							sprSchBA_Sheet1.Cells[intRowIndex, 1].Text = dtSchBBank.Rows[intM]["BankName"].ToString();
							sprSchBA_Sheet1.Cells[intRowIndex, 2].Text = dtSchBBank.Rows[intM]["AccountNumber"].ToString();
							sprSchBA_Sheet1.Cells[intRowIndex, 4].Text = dtSchBBank.Rows[intM]["BalanceAmount"].ToString();
							if (dtSchBBank.Rows.Count == 1)
							{
								sprSchBA_Sheet1.Cells[intRowIndex, 3].Text = "Yes";
							}
							else
							{
								sprSchBA_Sheet1.Cells[intRowIndex, 3].Text = "No";
							}

							intRowIndex = (short)(intRowIndex + 1);
						}
					}
				}

				// The bank flag is set to Yes when at least one domestic row was written; this
				// method never sets it back to No.
				if (intRowIndex > 0)
				{
					cboBankFlag.Text = "Yes";
				}


				// The sub-residency and non-resident details are loaded only for statuses other
				// than HUF.
				if (cboStatus.Text != "HUF")
				{
					TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
					var dtTable = new DataTable();
					dtTable = Connect.GetTable(TPITRMod1.strsql);
					if (dtTable.Rows.Count > 0)
					{
						// "section 6(1)(a)", "section 6(6)(a)" and any unrecognised value select
						// index 0; "section 6(1)(c)" and "729 Days section 6(6)(a)" select index
						// 1.
						switch (dtTable.Rows[0]["SubResStatus"].ToString())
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

						cboNonResJuri.Text = dtTable.Rows[0]["Non_Res_Juri"].ToString();
						txtNonResTIN.Text = dtTable.Rows[0]["Non_Res_TIN"].ToString();

						txtNonResPeriod.Text = dtTable.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
						txtNonResTIN2.Text = dtTable.Rows[0]["Non_Res_POI_TIN"].ToString();
					}
				}

				// Data for Unlisted and Director Schedule
				if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() == "No")
				{
					// Both combos are set again below from the director and unlisted grid
					// contents.
					cboUnlisted.Text = "No";
					cboDirector.Text = "No";
				}

				TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "' order by RowID";
				// withBlock14 is reused for each query: it is cleared, then replaced by the newly
				// fetched table.
				withBlock14.Clear();
				withBlock14 = Connect.GetTable(TPITRMod1.strsql);
				// Director rows are written in RowID order, and each grid row index equals the
				// data row index.
				for (short intI = 0, loopTo2 = (short)(withBlock14.Rows.Count - 1); intI <= loopTo2; intI++)
				{
					if (intI >= sprDirector_Sheet1.RowCount - 1)
					{
						sprDirector_Sheet1.RowCount += 1;
					}
					var withBlock15 = sprDirector_Sheet1;
					withBlock15.Cells[intI, 0].Text = withBlock14.Rows[intI]["DirName"].ToString();
					withBlock15.Cells[intI, 1].Text = withBlock14.Rows[intI]["ComType"].ToString();
					withBlock15.Cells[intI, 2].Text = withBlock14.Rows[intI]["DirPAN"].ToString();
					withBlock15.Cells[intI, 3].Text = withBlock14.Rows[intI]["ShareType"].ToString();
					withBlock15.Cells[intI, 4].Text = withBlock14.Rows[intI]["DirDIN"].ToString();
				}

				// The flag follows NonEmptyRowCount. This sheet is not cleared here, so content
				// already on it also counts.
				if (sprDirector_Sheet1.NonEmptyRowCount > 0)
				{
					cboDirector.Text = "Yes";
				}
				else
				{
					cboDirector.Text = "No";
				}

				TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "' order by RowID";
				withBlock14.Clear();
				withBlock14 = Connect.GetTable(TPITRMod1.strsql);
				for (short intI = 0, loopTo3 = (short)(withBlock14.Rows.Count - 1); intI <= loopTo3; intI++)
				{
					if (intI >= sprUnlisted_Sheet1.RowCount - 1)
					{
						sprUnlisted_Sheet1.RowCount += 1;
					}
					var withBlock16 = sprUnlisted_Sheet1;
					withBlock16.Cells[intI, 0].Text = withBlock14.Rows[intI]["ComName"].ToString();
					withBlock16.Cells[intI, 1].Text = withBlock14.Rows[intI]["ComType"].ToString();
					withBlock16.Cells[intI, 2].Text = withBlock14.Rows[intI]["ComPAN"].ToString();
					// Columns 3 to 13 are assigned through Value rather than Text.
					withBlock16.Cells[intI, 3].Value = withBlock14.Rows[intI]["OP_Shares"].ToString();
					withBlock16.Cells[intI, 4].Value = withBlock14.Rows[intI]["OP_CostAqu"].ToString();
					withBlock16.Cells[intI, 5].Value = withBlock14.Rows[intI]["Acq_Shares"].ToString();
					withBlock16.Cells[intI, 6].Value = withBlock14.Rows[intI]["Acq_Date"].ToString();
					withBlock16.Cells[intI, 7].Value = withBlock14.Rows[intI]["Acq_FVPS"].ToString();
					withBlock16.Cells[intI, 8].Value = withBlock14.Rows[intI]["Acq_IssuePriceShare"].ToString();
					withBlock16.Cells[intI, 9].Value = withBlock14.Rows[intI]["Acq_PurchasePrice"].ToString();
					withBlock16.Cells[intI, 10].Value = withBlock14.Rows[intI]["ST_Shares"].ToString();
					withBlock16.Cells[intI, 11].Value = withBlock14.Rows[intI]["ST_SalesPrice"].ToString();
					withBlock16.Cells[intI, 12].Value = withBlock14.Rows[intI]["CB_Shares"].ToString();
					withBlock16.Cells[intI, 13].Value = withBlock14.Rows[intI]["CB_Acquisition"].ToString();
				}

				if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
				{
					cboUnlisted.Text = "Yes";
				}
				else
				{
					cboUnlisted.Text = "No";
				}

				// Ass_ResidentStatus is queried again, whatever the status, to fill the yes/no
				// questions and their amounts.
				TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
				withBlock14 = new DataTable();
				withBlock14 = Connect.GetTable(TPITRMod1.strsql);
				if (withBlock14.Rows.Count > 0)
				{
					cboSevenProvo.Text = withBlock14.Rows[0]["SevenProvo139YN"].ToString();
					cboDiposited1Crore.Text = withBlock14.Rows[0]["Deposited1CroreYN"].ToString();
					txtDiposited1Crore.Text = withBlock14.Rows[0]["Deposited1CroreAmt"].ToString();
					cboTravelExpenses.Text = withBlock14.Rows[0]["TravelExpensesYN"].ToString();
					txtTravelExpenses.Text = withBlock14.Rows[0]["TravelExpensesAmt"].ToString();
					cboElectric.Text = withBlock14.Rows[0]["ElectricYN"].ToString();
					txtElectric.Text = withBlock14.Rows[0]["ElectricAmt"].ToString();
				}
				withBlock14.Dispose();

				// These fills run in sequence and share form state, so each later step can use the
				// controls that the earlier ones filled.
				FillScheduleSalary_HP_OS();

				HRACalculation();
				FillScheduleBS();
				FillSchedulePL();
				FillScheduleBP();
				FillScheduleCG();

				// Calls the capital-gains set-off change handler directly with null arguments so
				// the grid recomputes. The total is then read from the cell at row 10, column 12
				// through Val, which yields 0 for non-numeric text.
				sprCGSetOffLOsses_Change(null, null);
				txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[(int)10, 12].Value)));

				FillExemptIncome();

				FillScheduleCYLA_BFLA_CFL_UD();

				BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[(int)100, 5].Value));
				FillSchedule_SI_SPI_IP();
				FillDepreciation();
				FillDeductionDetails();
				// Donations, 80C and the 80E/80EE/80EEA/80EEB details are filled only under the
				// old regime.
				if (!(blnNewTaxRegime))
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

				// Under the new regime, selected either through the combo or the flag, the deemed
				// total for 115JC is zeroed before the tax details are filled.
				if (cboNewTaxRegime.Text == "Yes" | blnNewTaxRegime)
				{
					txtDeemedTot115JC.Text = Conversions.ToString(0);
				}

				FillTaxDetails();
				FillITRDueDate();
				FillITRU();
				sprOtherExemptDetails_Change(null, null);
			}
			catch (Exception ex)
			{
				// Any failure reports the error and logs it under this method's label; the steps
				// after the failing one do not run.
				ClsError.ReportErrors();
				var strFun = "ITeR - FillFromDataBase";
				ClsError.LogError(ref strFun);
			}
		}
		/// <summary>
		/// Clears the whole 80C grid, loads the Investment80CCE rows for the assessee and year, and
		/// writes each amount and its other info. Rows whose description contains "80CCD(1)" or
		/// "80CCC" are skipped. The grid's change handler is called at the end so dependent totals
		/// recompute. Here AssesseeNo is quoted in the SQL, unlike in the other queries.
		/// </summary>
		private void Fill80CCEDetails()
		{
			string strsql;
			// Resets the Visual Basic runtime error state before the work starts.
			Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			try
			{
				var dttable = new DataTable();
				string strddesc = "";
				spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
				strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' " + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
				dttable = Connect.GetTable(strsql);
				short intRowCount = 0;
				// The loop bound is cast to short before it is assigned to the int variable.
				int loopTo = (short)(dttable.Rows.Count - 1);
				for (int i = 0; i <= loopTo; i++)
				{
					strddesc = dttable.Rows[i]["InvestmentDesc"].ToString();
					if (!(strddesc.Contains("80CCD(1)") | strddesc.Contains("80CCC")))
					{
						// Same growth rule as the bank grids: one row is added when the next index
						// reaches RowCount - 1.
						if (intRowCount >= spr80CDetails_Sheet1.RowCount - 1)
						{
							spr80CDetails_Sheet1.RowCount += 1;
						}

						spr80CDetails_Sheet1.Cells[intRowCount, (int)c80CCE.Colm80Amt].Value = dttable.Rows[i]["InvestmentAmt"].ToString();
						spr80CDetails_Sheet1.Cells[intRowCount, (int)c80CCE.Colm80Desc].Text = dttable.Rows[i]["InvestmentOthInfo"].ToString();

						intRowCount = (short)(intRowCount + 1);
					}
				}

				spr80CDetails_Change(null, null);
			}
			catch (Exception ex)
			{
				// Logs the error under this label, then reports it.
				var strODD = "frmITR-1_25 - Fill80CCEDetails()";
				ClsError.LogError(ref strODD);
				ClsError.ReportErrors();
			}
		}
	}
}
