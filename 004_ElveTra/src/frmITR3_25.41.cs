/*
 * Loads an ITR-3 return saved as JSON into this form's text boxes, combo boxes and FarPoint
 * spreadsheet grids. ImportFromJson reads the whole file, deserializes it with Newtonsoft.Json and
 * stops with a message if it has no ITR3 section. Otherwise it detaches the return-type combo's
 * change handler and passes the ITR3 node by reference through a fixed sequence of per-schedule
 * import methods. It then calls several grid Change handlers directly so values derived from the
 * grids are recomputed, and finally reattaches the combo handler.
 * ImportScheduleFSI_TR_ESR_Schedule5A2014 fills the foreign-income, tax-relief, section 35
 * deduction and spouse-income areas.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Entry point for importing a JSON return. No exception handling is done here, so a
		/// missing file, unreadable text or malformed JSON raises out of File.ReadAllText or
		/// JsonConvert.DeserializeObject to the caller before any control is changed.
		/// </summary>
		public void ImportFromJson(string FileName)
		{
			BriteRex.API21.ITR3_25MainJson _obj = new BriteRex.API21.ITR3_25MainJson();
			// The whole file is read into one string and mapped onto ITR3_25MainJson, and
			// properties are matched by name to the JSON keys.
			_obj = JsonConvert.DeserializeObject<BriteRex.API21.ITR3_25MainJson>(File.ReadAllText(FileName));

			// A file that deserializes but carries no ITR3 node is rejected here, before any grid
			// or control is written, so the form keeps its current contents.
			if (Information.IsNothing(_obj.ITR.ITR3))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-3 Json file.");
				return;
			}

			// The return-type combo's SelectedIndexChanged handler is removed for the duration of
			// the import so that setting controls does not run it part-way through. It is added
			// back only at the very end, so if any import step throws, the method exits with the
			// handler still detached.
			cboReturnType.SelectedIndexChanged -= new System.EventHandler(this.cboReturnType_SelectedIndexChanged);
			// The ITR3 node is held in a local so it can be passed by ref. Any callee may replace
			// the reference, and the final value is stored back into the deserialized object once
			// all imports finish.
			BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon _ITR3 = _obj.ITR.ITR3;
			// The imports run in this fixed order, one schedule or group of schedules per call,
			// each reading from the same ITR3 node and writing to its own controls.
			ImportPartA_GEN1(ref _ITR3);
			ImportPartA_GEN2(ref _ITR3);
			ImportPartA_BS(ref _ITR3);
			ImportPartA_PL(ref _ITR3);
			ImportPartA_OI(ref _ITR3);
			ImportPARTA_QD(ref _ITR3);
			ImportScheduleS(ref _ITR3);
			ImportScheduleHP(ref _ITR3);
			ImortITR3ScheduleBP(ref _ITR3);
			ImportScheduleDPM(ref _ITR3);
			ImportScheduleDOA(ref _ITR3);
			ImportScheduleDEP_DCG(ref _ITR3);
			ImportScheduleICDS(ref _ITR3);
			ImportITR4ScheduleUD(ref _ITR3);
			ImportSchedule10AA(ref _ITR3);
			// Capital gains and other-sources schedules are imported only when their section
			// exists in the JSON, while every other import call in this sequence runs regardless.
			if (!Information.IsNothing(_ITR3.ScheduleCGFor23))
			{
				ImportScheduleCGFor23(ref _ITR3);
			}
			ImportSchedule112A(ref _ITR3);
			ImportScheduleVDA(ref _ITR3);
			if(!((_ITR3.ScheduleOS is null)))
			{
				ImportScheduleOS(ref _ITR3);
			}

			ImportScheduleCYLA(ref _ITR3);
			ImportScheduleBFLA(ref _ITR3);
			ImportScheduleCFL(ref _ITR3);
			ImportScheduleVIA(ref _ITR3);
			ImportSchedule80G(ref _ITR3);
			ImportSchedule80GGA(ref _ITR3);
			Import80DD_80U_80GGC(ref _ITR3);
			ImportSchedule80D(ref _ITR3);
			ImportSchedule80RA(ref _ITR3);
			ImportSchedule80IA(ref _ITR3);
			ImportScheduleAMT(ref _ITR3);
			ImportScheduleSI_SPI(ref _ITR3);
			ImportTPSA(ref _ITR3);
			ImportScheduleFSI_TR_ESR_Schedule5A2014(ref _ITR3);
			ImportScheduleFA(ref _ITR3);
			ImportScheduleAL(ref _ITR3);
			ImportPartB_TI_TTI(ref _ITR3);
			ImportScheduleTDS(ref _ITR3);
			ImportVerification(ref _ITR3);
			ImportScheduleHRA_80C_80D_80E(ref _ITR3);
			// Puts back the possibly replaced ITR3 reference that the ref calls above may have
			// changed.
			_obj.ITR.ITR3 = _ITR3;
			// Each grid's Change handler is invoked directly with a placeholder sender and a
			// change at row 0, column 0, so whatever those handlers compute from their grids is
			// recalculated from the imported values. The tax-relief grid handler also ran earlier
			// inside the foreign-income import and runs again here after all schedules are loaded.
			sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
			sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
			sprSchIFPartenerDetail_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0));
			sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
			sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0));
			// Reattaches the handler removed at the start, so later user changes to the return
			// type are handled again.
			this.cboReturnType.SelectedIndexChanged += new System.EventHandler(this.cboReturnType_SelectedIndexChanged);
		}

		/// <summary>
		/// Fills the foreign source income grid, the tax relief grid and its totals, the section 35
		/// deduction grid and the spouse-income grid from the ITR3 node. Each section is skipped
		/// when its node is absent, and the tax relief Change handler always runs in between.
		/// </summary>
		private void ImportScheduleFSI_TR_ESR_Schedule5A2014(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Information.IsNothing(ITR3.ScheduleFSI))
			{
				// Row index into the foreign-income grid. It advances once per income head
				// present, not once per country. For example, two countries each with salary and
				// other-sources income produce four rows, numbered 0 to 3.
				short SNoFSIDtls = 0;
				try
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson _ScheduleFSIDtls in ITR3.ScheduleFSI.ScheduleFSIDtls)
					{
						if (SNoFSIDtls >= sprITR2SchdTR_Sheet1.RowCount)
						{
							sprITR2SchdTR_Sheet1.RowCount += 5;
						}

						// Country name, country code and tax identification number are repeated on
						// every row written for this country entry.
						string CountryName = _ScheduleFSIDtls.CountryName;
						string CountryCode = _ScheduleFSIDtls.CountryCodeExcludingIndia;
						string PAN = _ScheduleFSIDtls.TaxIdentificationNo;

						if (!Information.IsNothing(_ScheduleFSIDtls.IncFromSal))
						{
							// The grid grows by one row whenever the next index reaches its last
							// row, so one spare row always remains after the written ones. For
							// example, with RowCount 3 and index 2, 2 >= 2 gives RowCount 4, row 2
							// is filled and row 3 stays empty.
							if (SNoFSIDtls >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							}

							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 2].Text = PAN;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 3].Text = "Salary";
							// Numeric amounts go through Conversions.ToString into cell text,
							// while the DTAA relief section in column 8 is already a string and is
							// copied as is.
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 4].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromSal.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 5].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromSal.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 6].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromSal.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 7].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromSal.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 8].Text = _ScheduleFSIDtls.IncFromSal.DTAAReliefUs90or90A;
							// The index is a short, so Conversions.ToShort throws
							// OverflowException if it would pass 32767.
							SNoFSIDtls = Conversions.ToShort(SNoFSIDtls + 1);
						}

						// House property, capital gain and other-sources income repeat the salary
						// pattern, each writing its own head label in column 3 and only when that
						// head's object is present.
						if (!Information.IsNothing(_ScheduleFSIDtls.IncFromHP))
						{
							if (SNoFSIDtls >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							}

							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 2].Text = PAN;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 3].Text = "House Property";
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 4].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromHP.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 5].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromHP.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 6].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromHP.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 7].Text = Conversions.ToString(_ScheduleFSIDtls.IncFromHP.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 8].Text = _ScheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A;
							SNoFSIDtls = Conversions.ToShort(SNoFSIDtls + 1);
						}

						if (!Information.IsNothing(_ScheduleFSIDtls.IncCapGain))
						{
							if (SNoFSIDtls >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							}

							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 2].Text = PAN;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 3].Text = "Capital Gain";
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 4].Text = Conversions.ToString(_ScheduleFSIDtls.IncCapGain.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 5].Text = Conversions.ToString(_ScheduleFSIDtls.IncCapGain.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 6].Text = Conversions.ToString(_ScheduleFSIDtls.IncCapGain.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 7].Text = Conversions.ToString(_ScheduleFSIDtls.IncCapGain.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 8].Text = _ScheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A;
							SNoFSIDtls = Conversions.ToShort(SNoFSIDtls + 1);
						}

						if (!Information.IsNothing(_ScheduleFSIDtls.IncOthSrc))
						{
							if (SNoFSIDtls >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							}

							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 2].Text = PAN;
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 3].Text = "Other Sources";
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 4].Text = Conversions.ToString(_ScheduleFSIDtls.IncOthSrc.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 5].Text = Conversions.ToString(_ScheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 6].Text = Conversions.ToString(_ScheduleFSIDtls.IncOthSrc.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 7].Text = Conversions.ToString(_ScheduleFSIDtls.IncOthSrc.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[SNoFSIDtls, 8].Text = _ScheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A;
							SNoFSIDtls = Conversions.ToShort(SNoFSIDtls + 1);
						}

					}
				}
				finally
				{
				}
			}



			// Row index into the tax relief grid, with one row per ScheduleTR entry.
			short SNOTR1B = 0;
			if (!Information.IsNothing(ITR3.ScheduleTR1))
			{
				if (!Information.IsNothing(ITR3.ScheduleTR1.ScheduleTR))
				{
					try
					{
						foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson _ScheduleTR in ITR3.ScheduleTR1.ScheduleTR)
						{
							// Unlike the foreign-income grid, this grid grows only when the index
							// equals RowCount, so no spare row is kept. For example, with RowCount
							// 2 the third entry at index 2 raises it to 3.
							if (SNOTR1B >= sprITR2SchdTR_Sheet1.RowCount)
							{
								sprITR2SchdTR_Sheet1.RowCount += 1;
							}

							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 0].Text = _ScheduleTR.CountryName;
							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 1].Text = _ScheduleTR.CountryCodeExcludingIndia;
							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 2].Text = _ScheduleTR.TaxIdentificationNo;
							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 3].Text = Conversions.ToString(_ScheduleTR.TaxPaidOutsideIndia);
							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 4].Text = Conversions.ToString(_ScheduleTR.TaxReliefOutsideIndia);
							sprITR2SchdTR_Sheet1.Cells[SNOTR1B, 5].Text = _ScheduleTR.ReliefClaimedUsSection;
							SNOTR1B = Conversions.ToShort(SNOTR1B + 1);
						}
					}
					finally
					{
					}
				}
				// The totals, the flag and the assessment year are set whenever ScheduleTR1
				// exists, even if its ScheduleTR list is absent and no rows were written.
				txtTotTaxOnFSI.Text = Conversions.ToString(ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia);
				txtTotIncDTAAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
				txtTotIncDTANotAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
				cboTR.Text = ITR3.ScheduleTR1.TaxPaidOutsideIndFlg;
				txtTotalTaxRefund.Text = Conversions.ToString(ITR3.ScheduleTR1.AmtTaxRefunded);
				txtTaxReliefAY.Text = ITR3.ScheduleTR1.AssmtYrTaxRelief;
			}
			// Runs the tax relief grid's Change handler whether or not ScheduleTR1 was present, so
			// its derived values match the grid as it now stands.
			sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0));


			// The section 35 grid has nine fixed rows, 0 to 8, one per sub-section, with columns 1
			// to 3 holding the amount debited to profit and loss, the allowable amount and the
			// excess. Only ScheduleESR is null-checked, so every nested DeductionUs35 and section
			// object is expected to be present. Values are assigned through Value rather than
			// Text, so the cells get the raw objects instead of strings.
			if (!Information.IsNothing(ITR3.ScheduleESR))
			{
				sprDeduction35_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[3, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[3, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[3, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[4, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[4, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[4, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[5, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[5, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[5, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[6, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[6, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[6, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[7, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[7, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[7, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
				sprDeduction35_Sheet1.Cells[8, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
				sprDeduction35_Sheet1.Cells[8, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
				sprDeduction35_Sheet1.Cells[8, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
			}

			// A present Schedule5A2014 node sets the combo to "Yes". When the node is absent, the
			// combo is left as it was.
			if (!Information.IsNothing(ITR3.Schedule5A2014))
			{
				cboSch5A.Text = "Yes";
				// Spouse name sits in row 0, and PAN and Aadhaar share row 1 in columns 2 and 4.
				sprITR2Sch5A_Sheet1.Cells[0, 2].Text = ITR3.Schedule5A2014.NameOfSpouse;
				sprITR2Sch5A_Sheet1.Cells[1, 2].Text = ITR3.Schedule5A2014.PANOfSpouse;
				sprITR2Sch5A_Sheet1.Cells[1, 4].Text = ITR3.Schedule5A2014.AadhaarOfSpouse;
				// Rows 3 to 6 hold house property, business, capital gains and other sources in
				// that order, and each row is written only if its head is present. Columns 2 to 5
				// carry the income received, the amount apportioned to the spouse, the TDS
				// deducted and the TDS apportioned to the spouse.
				if (!Information.IsNothing(ITR3.Schedule5A2014.HPHeadIncome))
				{
					sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
					sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
					sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
					sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);

				}
				if (!Information.IsNothing(ITR3.Schedule5A2014.BusHeadIncome))
				{
					sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead);
					sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse);
					sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted);
					sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse);
				}
				if (!Information.IsNothing(ITR3.Schedule5A2014.CapGainHeadIncome))
				{
					sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
					sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
					sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
					sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
				}
				if (!Information.IsNothing(ITR3.Schedule5A2014.OtherSourcesHeadIncome))
				{
					sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
					sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
					sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
					sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
				}
				// The totals row 7 is written without a null check, so TotalHeadIncome must exist
				// whenever Schedule5A2014 does, even if no individual head was present.
				sprITR2Sch5A_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
				sprITR2Sch5A_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
				sprITR2Sch5A_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
				sprITR2Sch5A_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
			}
		}
	}
}
