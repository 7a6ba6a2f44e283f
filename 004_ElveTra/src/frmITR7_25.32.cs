/*
 * Copies a worksheet grid of Schedule A figures into the Schedule A section of an ITR7 JSON
 * object, one grid row per JSON node. Columns 1, 2 and 3 of each row feed Revenue, Capital and
 * Total. GenerateSchedule_A walks grid rows 0 to 33 in a fixed order, so the grid layout and the
 * JSON shape are tied together by row index alone. A separate data table, dtER_OthInc, supplies an
 * optional list of other income lines; only when it has rows does the method build that list and
 * read grid row 29. Every number passes through Conversion.Val, Math.Round and a cast to long, so
 * text, blanks and fractions all end up as whole numbers.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
namespace ElveTra
{
	public partial class frmITR7_25
	{
		/// <summary>
		/// Builds a fresh ScheduleA on the passed ITR7 object; because the parameter is by ref, the
		/// assignments reach the caller's variable whether ITR7Json is a class or a struct. It
		/// reads sprSchER_Sheet1 and dtER_OthInc as they stand when called, and it writes the form
		/// field i. Nothing here adds, checks or recomputes figures: each Total comes from column 3
		/// of the grid rather than from Revenue plus Capital, so the grid must already hold
		/// consistent totals. Column 0 of the grid is never read.
		/// </summary>
		private void GenerateSchedule_A(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			// Replacing ScheduleA discards whatever an earlier call left there, so calling the
			// method twice yields only the figures of the second call.
			ITR7.ScheduleA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson();
			// Each nested object is created before its properties are set, and the order matters:
			// setting Revenue on a node that was never created would throw a
			// NullReferenceException.
			ITR7.ScheduleA.AppTowExpTrstInst = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.AppTowExpTrstInstJson();
			// Grid rows 0 to 11 map in order to the twelve application lines below, and row 12
			// holds their total. Moving a row in the grid silently moves its figure into a
			// different JSON node, with no error raised.
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			// Conversion.Val reads the leading number of the cell's text, stops at the first
			// character it cannot use, and gives 0 when there is no leading number. For example,
			// "12.5abc" gives 12.5, which Math.Round turns into 12 because halves round to the
			// even neighbour, while 13.5 would give 14. "1,250" gives only 1, since Val stops at
			// the comma.
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[0, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[0, 2].Value));
			// The total is copied, not computed; if column 3 disagrees with columns 1 and 2, the
			// JSON carries the disagreement unchanged.
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[0, 3].Value));
			// Row 1 follows the same three-column pattern as row 0; each later line repeats it
			// with the row index raised by one.
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[1, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[1, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[1, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Religious = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[2, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[2, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[2, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[3, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[3, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[3, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Educational = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[4, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[4, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[4, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Yoga = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[5, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[5, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[5, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[6, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[6, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[6, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[7, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[7, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[7, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[8, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[8, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[8, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[9, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[9, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[9, 3].Value));
			// Row 10 is the catch-all application line, and row 11 after it is still a detail
			// line, so the total sits at row 12 rather than row 11.
			ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[10, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[10, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[10, 3].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[11, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[11, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[11, 3].Value));
			// TotalA1toA11 uses CapRevTot2Json, while the detail lines above use CapRevTotJson.
			// Every total node built in this method is of this second type.
			ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
			ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[12, 1].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[12, 2].Value));
			ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[12, 3].Value));
			// Disallowed application figures occupy rows 13 to 21. Here the total at row 13 comes
			// before its eight detail rows 14 to 21, unlike the section above, where the total
			// follows its details.
			ITR7.ScheduleA.ExpNotAllowedApplication = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.ExpNotAllowedApplicationJson();
			// The ExpNotAllowedApplication parent must exist before this total node and the detail
			// nodes below are attached to it.
			ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
			ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[13, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[13, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[13, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[14, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[14, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[14, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[15, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[15, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[15, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[16, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[16, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[16, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[17, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[17, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[17, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[18, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[18, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[18, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[19, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[19, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[19, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[20, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[20, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[20, 3].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[21, 1].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[21, 2].Value));
			ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[21, 3].Value));
			// Source-of-application figures start at row 22 with their total, followed by six
			// fixed detail rows, 23 to 28. The optional other-income lines come after these.
			ITR7.ScheduleA.SrcRevCapApplctn = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson();
			// Like row 13, this section's total is read first, at row 22, ahead of the details it
			// sums.
			ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
			ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[22, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[22, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[22, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[23, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[23, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[23, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[24, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[24, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[24, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[25, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[25, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[25, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[26, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[26, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[26, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.Corpus = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[27, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[27, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[27, 3].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[28, 1].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[28, 2].Value));
			ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[28, 3].Value));
			// The other-income block, including grid row 29, is built only when dtER_OthInc has at
			// least one row. With an empty table, OthersInc is never assigned here, and row 29 of
			// the grid is ignored whatever it holds.
			if (this.dtER_OthInc.Rows.Count > 0)
			{
				// The OthersInc container and its list are both created before the loop, since the
				// loop adds to the list and needs both to exist.
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson();
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson>();
				// num is the last valid row index, so the inclusive loop below visits each table
				// row once. With three rows, num is 2 and i takes 0, 1 and 2.
				int num = this.dtER_OthInc.Rows.Count - 1;
				// The counter is the form field i rather than a local, so after the loop it holds
				// Rows.Count, and any other code of the form that reads i sees that value.
				for (this.i = 0; this.i <= num; this.i++)
				{
					// A new detail object is created for each table row, so no two list entries
					// share an instance.
					BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson othersIncDtlsJson = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson();
					// Col1 carries the nature of the income as text, trimmed of leading and
					// trailing spaces. A DBNull cell becomes an empty string through ToString.
					othersIncDtlsJson.OthNatOfInc = Strings.Trim(this.dtER_OthInc.Rows[i]["Col1"].ToString());
					// Col2 and Col3 go through ToString before Val, so a DBNull cell yields an
					// empty string and therefore 0. A value such as 99.5 rounds to 100, the even
					// neighbour.
					othersIncDtlsJson.OthRevAmount = (long)Math.Round(Conversion.Val(this.dtER_OthInc.Rows[i]["Col2"].ToString()));
					othersIncDtlsJson.OthCapAmount = (long)Math.Round(Conversion.Val(this.dtER_OthInc.Rows[i]["Col3"].ToString()));
					// Entries are added in table row order, so the JSON list keeps the order of
					// dtER_OthInc. Each entry carries only revenue and capital amounts, with no
					// total of its own.
					ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls.Add(othersIncDtlsJson);
				}
				// The other-income total comes from grid row 29, not from summing the list built
				// above, so the two agree only if the grid was filled to match the table.
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
				// Row 29 goes through the same Val, Round and cast path as the fixed rows, so a
				// blank cell here gives 0.
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[29, 1].Value));
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[29, 2].Value));
				ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[29, 3].Value));
			}
			// Rows 30 to 33 fill four nodes that sit directly under ScheduleA rather than inside
			// one of the three groups above. Rows 30 and 33 are totals, and rows 31 and 32 are
			// detail nodes between them.
			ITR7.ScheduleA.TotAmtAppDrngPrevYr = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
			ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[30, 1].Value));
			ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[30, 2].Value));
			ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[30, 3].Value));
			// Row 31 is built whether or not the other-income block ran, so the fixed rows below
			// 29 keep the same indices in both cases.
			ITR7.ScheduleA.AmountNotPaidPY = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AmountNotPaidPY.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[31, 1].Value));
			ITR7.ScheduleA.AmountNotPaidPY.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[31, 2].Value));
			ITR7.ScheduleA.AmountNotPaidPY.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[31, 3].Value));
			ITR7.ScheduleA.AmountPaidPY = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
			ITR7.ScheduleA.AmountPaidPY.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[32, 1].Value));
			ITR7.ScheduleA.AmountPaidPY.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[32, 2].Value));
			ITR7.ScheduleA.AmountPaidPY.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[32, 3].Value));
			// The last total uses CapRevTot2Json like the other totals, and its figures, like all
			// others here, are taken from the grid without cross-checking against rows 30 to 32.
			ITR7.ScheduleA.TotAmountAllowedApplication = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
			ITR7.ScheduleA.TotAmountAllowedApplication.Revenue = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[33, 1].Value));
			ITR7.ScheduleA.TotAmountAllowedApplication.Capital = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[33, 2].Value));
			// Row 33 is the last grid row read, so any rows below it have no place in the JSON
			// built here.
			ITR7.ScheduleA.TotAmountAllowedApplication.Total = (long)Math.Round(Conversion.Val(this.sprSchER_Sheet1.Cells[33, 3].Value));
		}
	}
}
