/*
 * Loads a saved ITR-3 return from a JSON file into this form's controls and spreadsheets.
 * ImportFromJson deserializes the file and stops with an error if the ITR3 node is absent.
 * Otherwise it passes that one ITR3 object by reference through a fixed sequence of import
 * methods, one per part or schedule of the return. The return-type combo's SelectedIndexChanged
 * handler is detached for the whole sequence and reattached at the end. Several spreadsheet Change
 * handlers are then fired with a synthetic event so they run against the imported cells. The
 * importer shown here fills the foreign-income, tax-relief, section 35 and spouse-apportionment
 * parts.
 */
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		/// <summary>
		/// Entry point for import; FileName must name a readable file, since the whole text is read
		/// in one call before anything is parsed.
		/// </summary>
		public void ImportFromJson(string FileName)
		{
			BriteRex.API21.ITR3U_24MainJson iTR3U_24MainJson = default(BriteRex.API21.ITR3U_24MainJson);
			// The file text is deserialized straight into the ITR3U_24MainJson model; fields
			// missing from the JSON stay at their defaults, which is why later steps test nodes
			// with IsNothing.
			iTR3U_24MainJson = JsonConvert.DeserializeObject<BriteRex.API21.ITR3U_24MainJson>(System.IO.File.ReadAllText(FileName));
			// A JSON file for a different return form has no ITR3 node under ITR, so the import
			// returns here before any control on the form has been changed.
			if (Information.IsNothing(iTR3U_24MainJson.ITR.ITR3))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-3 Json file.");
				return;
			}
			// Detaching the handler keeps it from reacting to combo changes made while the imports
			// run; the matching reattach is the last statement of this method.
			cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
			BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon itr3 = iTR3U_24MainJson.ITR.ITR3;
			// Every import step receives the same itr3 variable by ref, so any of them could
			// replace the object; the final value is stored back into the root model after the
			// sequence.
			ImportPartA_GEN1(ref itr3);
			ImportPartA_GEN2(ref itr3);
			ImportPartA_BS(ref itr3);
			ImportPartA_PL(ref itr3);
			ImportPartA_OI(ref itr3);
			ImportPARTA_QD(ref itr3);
			ImportScheduleS(ref itr3);
			ImportScheduleHP(ref itr3);
			ImortITR3ScheduleBP(ref itr3);
			ImportScheduleDPM(ref itr3);
			ImportScheduleDOA(ref itr3);
			ImportScheduleDEP_DCG(ref itr3);
			ImportScheduleICDS(ref itr3);
			ImportITR4ScheduleUD(ref itr3);
			ImportSchedule10AA(ref itr3);
			// Only ScheduleCGFor23 and ScheduleOS are guarded here; every other import method is
			// called whether or not its section exists in the file.
			if (!Information.IsNothing(itr3.ScheduleCGFor23))
			{
				ImportScheduleCGFor23(ref itr3);
			}
			ImportSchedule112A(ref itr3);
			ImportScheduleVDA(ref itr3);
			if (!Information.IsNothing(itr3.ScheduleOS))
			{
				ImportScheduleOS(ref itr3);
			}
			ImportScheduleCYLA(ref itr3);
			ImportScheduleBFLA(ref itr3);
			ImportScheduleCFL(ref itr3);
			ImportScheduleVIA(ref itr3);
			ImportSchedule80G(ref itr3);
			ImportSchedule80GGA(ref itr3);
			Import80DD_80U_80GGC(ref itr3);
			ImportSchedule80D(ref itr3);
			ImportSchedule80RA(ref itr3);
			ImportSchedule80IA(ref itr3);
			ImportScheduleAMT(ref itr3);
			ImportScheduleSI_SPI(ref itr3);
			ImportTPSA(ref itr3);
			ImportScheduleFSI_TR_ESR_Schedule5A2014(ref itr3);
			ImportScheduleFA(ref itr3);
			ImportScheduleAL(ref itr3);
			ImportPartB_TI_TTI(ref itr3);
			ImportScheduleTDS(ref itr3);
			ImportVerification(ref itr3);
			ImportITRU(ref itr3);
			// Writes the possibly replaced ITR3 object back into the deserialized root so the two
			// stay consistent.
			iTR3U_24MainJson.ITR.ITR3 = itr3;
			// Each Change handler is invoked as if cell (0,0) of its spreadsheet had just been
			// edited, with a throwaway object as sender, so whatever the handler derives from
			// sheet contents is run on the imported data. These calls come after all imports, so
			// they see every sheet already filled.
			sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
			sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSch10AA), 0, 0));
			sprSchIFPartenerDetail_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSchIFPartenerDetail), 0, 0));
			sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			// The TR handler also runs at the end of ImportScheduleFSI_TR_ESR_Schedule5A2014, so
			// it executes twice per import.
			sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
			// Restores the return-type handler now that all imported values are in place.
			cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
		}

		/// <summary>
		/// Fills four areas from the ITR3 model: the FSI sheet, the TR sheet plus its summary
		/// fields, the section 35 deduction grid and the Schedule 5A grid. The FSI, TR, ESR and 5A
		/// blocks are each skipped when their node is null.
		/// </summary>
		private void ImportScheduleFSI_TR_ESR_Schedule5A2014(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Information.IsNothing(ITR3.ScheduleFSI))
			{
				// num is one running row index shared by all FSI entries, because each country
				// entry can produce up to four rows, one per income head present. Example: entry A
				// with salary and capital gain, then entry B with only other sources, gives rows
				// 0, 1 and 2, with row 2 repeating B's country, code and tax id.
				short num = 0;
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson sch in ITR3.ScheduleFSI.ScheduleFSIDtls)
				{
					if (num >= sprITR2SchdTR_Sheet1.RowCount)
					{
						SheetView obj = sprITR2SchdTR_Sheet1;
						obj.RowCount += 5;
					}
					// Country name, code and tax id are read once per entry and copied into every
					// row that entry produces.
					string countryName = sch.CountryName;
					string countryCodeExcludingIndia = sch.CountryCodeExcludingIndia;
					string taxIdentificationNo = sch.TaxIdentificationNo;
					if (!Information.IsNothing(sch.IncFromSal))
					{
						// The FSI sheet grows by one row whenever the next row to write is its
						// last row. Example: RowCount 3 and num 2 gives RowCount 4, then row 2 is
						// written, so an empty row always remains below the data.
						if (num >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							SheetView obj2 = sprITR2SchdFSI_Sheet1;
							obj2.RowCount++;
						}
						sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						// Column 3 holds a fixed label naming the income head, which is how rows
						// from the same country are told apart.
						sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Salary";
						// Numeric amounts go through Conversions.ToString into the cell text,
						// while the DTAA relief section in column 8 is already a string and is
						// assigned as is.
						sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(sch.IncFromSal.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(sch.IncFromSal.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(sch.IncFromSal.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(sch.IncFromSal.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = sch.IncFromSal.DTAAReliefUs90or90A;
						num = (short)(num + 1);
					}
					// The house-property, capital-gain and other-source blocks repeat the salary
					// block with a different label, in that fixed order, so rows for one entry
					// always appear in this sequence.
					if (!Information.IsNothing(sch.IncFromHP))
					{
						if (num >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							SheetView obj3 = sprITR2SchdFSI_Sheet1;
							obj3.RowCount++;
						}
						sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "House Property";
						sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(sch.IncFromHP.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(sch.IncFromHP.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(sch.IncFromHP.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(sch.IncFromHP.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = sch.IncFromHP.DTAAReliefUs90or90A;
						num = (short)(num + 1);
					}
					if (!Information.IsNothing(sch.IncCapGain))
					{
						if (num >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							SheetView obj4 = sprITR2SchdFSI_Sheet1;
							obj4.RowCount++;
						}
						sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Capital Gain";
						sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(sch.IncCapGain.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(sch.IncCapGain.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(sch.IncCapGain.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(sch.IncCapGain.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = sch.IncCapGain.DTAAReliefUs90or90A;
						num = (short)(num + 1);
					}
					if (!Information.IsNothing(sch.IncOthSrc))
					{
						if (num >= sprITR2SchdFSI_Sheet1.RowCount - 1)
						{
							SheetView obj5 = sprITR2SchdFSI_Sheet1;
							obj5.RowCount++;
						}
						sprITR2SchdFSI_Sheet1.Cells[num, 0].Text = countryName;
						sprITR2SchdFSI_Sheet1.Cells[num, 1].Text = countryCodeExcludingIndia;
						sprITR2SchdFSI_Sheet1.Cells[num, 2].Text = taxIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[num, 3].Text = "Other Sources";
						sprITR2SchdFSI_Sheet1.Cells[num, 4].Text = Conversions.ToString(sch.IncOthSrc.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 5].Text = Conversions.ToString(sch.IncOthSrc.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 6].Text = Conversions.ToString(sch.IncOthSrc.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 7].Text = Conversions.ToString(sch.IncOthSrc.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[num, 8].Text = sch.IncOthSrc.DTAAReliefUs90or90A;
						num = (short)(num + 1);
					}
				}
			}
			if (!Information.IsNothing(ITR3.ScheduleTR1))
			{
				if (!Information.IsNothing(ITR3.ScheduleTR1.ScheduleTR))
				{
					// TR rows use their own index starting at 0, independent of the FSI rows.
					short num2 = 0;
					foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson scheduleTR in ITR3.ScheduleTR1.ScheduleTR)
					{
						// Unlike the FSI sheet, the TR sheet grows only when the index equals
						// RowCount, so no spare row is kept after the last written one.
						if (num2 >= sprITR2SchdTR_Sheet1.RowCount)
						{
							SheetView obj6 = sprITR2SchdTR_Sheet1;
							obj6.RowCount++;
						}
						sprITR2SchdTR_Sheet1.Cells[num2, 0].Text = scheduleTR.CountryName;
						sprITR2SchdTR_Sheet1.Cells[num2, 1].Text = scheduleTR.CountryCodeExcludingIndia;
						sprITR2SchdTR_Sheet1.Cells[num2, 2].Text = scheduleTR.TaxIdentificationNo;
						sprITR2SchdTR_Sheet1.Cells[num2, 3].Text = Conversions.ToString(scheduleTR.TaxPaidOutsideIndia);
						sprITR2SchdTR_Sheet1.Cells[num2, 4].Text = Conversions.ToString(scheduleTR.TaxReliefOutsideIndia);
						sprITR2SchdTR_Sheet1.Cells[num2, 5].Text = scheduleTR.ReliefClaimedUsSection;
						num2 = (short)(num2 + 1);
					}
				}
				// These summary fields are filled whenever ScheduleTR1 exists, even if its
				// per-country ScheduleTR list is null.
				txtTotTaxOnFSI.Text = Conversions.ToString(ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia);
				txtTotIncDTAAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
				txtTotIncDTANotAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
				// The combo receives the flag's text directly; it is set through Text, not by
				// picking an index.
				cboTR.Text = ITR3.ScheduleTR1.TaxPaidOutsideIndFlg;
				txtTotalTaxRefund.Text = Conversions.ToString(ITR3.ScheduleTR1.AmtTaxRefunded);
				txtTaxReliefAY.Text = ITR3.ScheduleTR1.AssmtYrTaxRelief;
			}
			// Runs the TR change handler whether or not any TR data was imported, so the sheet's
			// dependent values are refreshed in both cases.
			sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
			if (!Information.IsNothing(ITR3.ScheduleESR))
			{
				// Rows 0 to 8 are fixed, one per section 35 subsection, in the order 35(1)(i),
				// (ii), (iia), (iii), (iv), 35(2AA), 35(2AB), 35CCC and 35CCD. Columns 1 to 3 hold
				// the amount debited to P&L, the allowable amount and the excess. Values are
				// assigned through Value rather than Text, and every subsection node is
				// dereferenced without a null check, so all nine must be present once ScheduleESR
				// exists.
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
			if (!Information.IsNothing(ITR3.Schedule5A2014))
			{
				// The 5A combo is set to Yes only when the schedule exists; nothing in this method
				// sets it otherwise.
				cboSch5A.Text = "Yes";
				// Rows 0 and 1 hold the spouse's name, PAN and Aadhaar. Rows 3 to 6 hold one
				// income head each, and row 7 the total. Columns 2 to 5 are income received, the
				// amount apportioned to the spouse, TDS deducted and the TDS apportioned to the
				// spouse.
				sprITR2Sch5A_Sheet1.Cells[0, 2].Text = ITR3.Schedule5A2014.NameOfSpouse;
				sprITR2Sch5A_Sheet1.Cells[1, 2].Text = ITR3.Schedule5A2014.PANOfSpouse;
				sprITR2Sch5A_Sheet1.Cells[1, 4].Text = ITR3.Schedule5A2014.AadhaarOfSpouse;
				// Each income head is optional, and an absent head leaves its row unchanged.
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
				// The total row is read without a null check, so TotalHeadIncome must be present
				// whenever Schedule5A2014 is.
				sprITR2Sch5A_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
				sprITR2Sch5A_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
				sprITR2Sch5A_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
				sprITR2Sch5A_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
			}
		}
	}
}
