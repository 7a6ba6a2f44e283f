/*
 * Loads Schedule MAT from the parsed ITR6 object into three Yes/No combo boxes and column 4 of the
 * sprMAT grid. Flags become "Yes" only on an exact match, and every amount goes through
 * Conversion.Val, so the grid cells receive Double values. Only AdditionsProfUs115JB and
 * DeductionsProfUs115JB are null-checked; their rows are left untouched when they are absent.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// ScheduleMAT, its Additions and its Deducts are dereferenced without checks, so the
        /// caller must supply all three.
        /// </summary>
        private void ImportScheduleMAT(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// CompareString with false uses binary, case-sensitive comparison. Only exactly "1"
			// gives "Yes"; "0", "Y" or any other text gives "No".
			if (Operators.CompareString(ITR6.ScheduleMAT.PLAcntPrepSchedVICompAct, "1", false) == 0)
			{
				this.cboPLAcntPrepSchedVICompAct.Text = "Yes";
			}
			else
			{
				this.cboPLAcntPrepSchedVICompAct.Text = "No";
			}
			if (Operators.CompareString(ITR6.ScheduleMAT.PLAcctFlg, "1", false) == 0)
			{
				this.cboPLAcctFlg.Text = "Yes";
			}
			else
			{
				this.cboPLAcctFlg.Text = "No";
			}
			if (Operators.CompareString(ITR6.ScheduleMAT.PLAcntPrepAsperAGM, "1", false) == 0)
			{
				this.cboPLAcntPrepAsperAGM.Text = "Yes";
			}
			else
			{
				this.cboPLAcntPrepAsperAGM.Text = "No";
			}
			// Every value goes into column 4 at a fixed row: row 0 is profit after tax, and rows 2
			// to 14 are the individual additions. Row 1 is not written.
			this.sprMAT_Sheet1.Cells[0, 4].Value = Conversion.Val(ITR6.ScheduleMAT.ProfAfterTaxPLAcnt);
			this.sprMAT_Sheet1.Cells[2, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ITPaidInclDefTax);
			this.sprMAT_Sheet1.Cells[3, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ResvrNo33AC);
			this.sprMAT_Sheet1.Cells[4, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvUncertainLiab);
			this.sprMAT_Sheet1.Cells[5, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvLossOfSubsComp);
			this.sprMAT_Sheet1.Cells[6, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DividendPaidOrProposed);
			this.sprMAT_Sheet1.Cells[7, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpendExempIncUs10s);
			this.sprMAT_Sheet1.Cells[8, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpAopBoi);
			this.sprMAT_Sheet1.Cells[9, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpClauseFb);
			this.sprMAT_Sheet1.Cells[10, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossClauseFc);
			this.sprMAT_Sheet1.Cells[11, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossUs115bbf);
			this.sprMAT_Sheet1.Cells[12, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DepreciatAttribToRevalAsset);
			this.sprMAT_Sheet1.Cells[13, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.GainClauseK);
			this.sprMAT_Sheet1.Cells[14, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.Others);
			// Row 15 takes the total as given in the JSON; it is not summed from rows 2 to 14.
			this.sprMAT_Sheet1.Cells[15, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.TotAdditions);
            // Deductions fill rows 17 to 27, with their total in row 28. Row 16 is not written.
            this.sprMAT_Sheet1.Cells[17, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPL);
			this.sprMAT_Sheet1.Cells[18, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncExempIncUs10s);
			this.sprMAT_Sheet1.Cells[19, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPLNoAttrib);
			this.sprMAT_Sheet1.Cells[20, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ShareIncAopBoi);
			this.sprMAT_Sheet1.Cells[21, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncClauseiid);
			this.sprMAT_Sheet1.Cells[22, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.NotGainClauseiie);
			this.sprMAT_Sheet1.Cells[23, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiif);
			this.sprMAT_Sheet1.Cells[24, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiig);
			this.sprMAT_Sheet1.Cells[25, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.UnAbsorbedDepreciat);
			this.sprMAT_Sheet1.Cells[26, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ProSickIndustryOrExcedAccumLos);
			this.sprMAT_Sheet1.Cells[27, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.Others);
			this.sprMAT_Sheet1.Cells[28, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.TotDeducts);
			// Text such as "125000abc" would load as 125000, because Val stops at the first
			// non-numeric character.
			this.sprMAT_Sheet1.Cells[29, 4].Value = Conversion.Val(ITR6.ScheduleMAT.BookProfUs115JB);
			// This flag is tested against "Y", not "1", and the resulting "Yes"/"No" string is
			// stored as a grid cell Value rather than in a combo box.
			if (Operators.CompareString(ITR6.ScheduleMAT.FinancialStamentFlag, "Y", false) == 0)
			{
				this.sprMAT_Sheet1.Cells[30, 4].Value = "Yes";
			}
			else
			{
				this.sprMAT_Sheet1.Cells[30, 4].Value = "No";
			}
			// Rows 32 to 36 are written only when this object is present. Row 31 is never written.
			if (!Information.IsNothing(ITR6.ScheduleMAT.AdditionsProfUs115JB))
			{
				this.sprMAT_Sheet1.Cells[32, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsCredited);
				this.sprMAT_Sheet1.Cells[33, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsDebited);
				this.sprMAT_Sheet1.Cells[34, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OneFifthTransitionAmt);
				this.sprMAT_Sheet1.Cells[35, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OthersInclResidualAdjust);
				this.sprMAT_Sheet1.Cells[36, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.TotalAdditions);
			}
			// Rows 38 to 42 mirror the additions block, and row 42 takes the deductions object's
			// TotalAdditions value. Row 37 is not written.
			if (!Information.IsNothing(ITR6.ScheduleMAT.DeductionsProfUs115JB))
			{
				this.sprMAT_Sheet1.Cells[38, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsCredited);
				this.sprMAT_Sheet1.Cells[39, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsDebited);
				this.sprMAT_Sheet1.Cells[40, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OneFifthTransitionAmt);
				this.sprMAT_Sheet1.Cells[41, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OthersInclResidualAdjust);
				this.sprMAT_Sheet1.Cells[42, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.TotalAdditions);
			}
			// Rows 43 to 46 are read directly from ScheduleMAT and are written whether or not the
			// two optional blocks were present.
			this.sprMAT_Sheet1.Cells[43, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JB);
			this.sprMAT_Sheet1.Cells[44, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBIFSC);
			this.sprMAT_Sheet1.Cells[45, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBOther);
			this.sprMAT_Sheet1.Cells[46, 4].Value = Conversion.Val(ITR6.ScheduleMAT.TaxPayableUs115JB);
		}
    }
}
