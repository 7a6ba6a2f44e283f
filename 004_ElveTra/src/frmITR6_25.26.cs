/*
 * Copies the PARTA_OI section of an ITR6 JSON object into fixed rows of column 4 of the
 * sprOI_Sheet1 grid, one row per field. Each cell's row number is hard-coded, so the row layout of
 * the sheet and the order of the assignments must stay in step. Coded choices become display
 * words. Most amounts go through Conversion.Val and are written as text, while the section 40
 * amounts and the final flag are written to the cell's Value unchanged. Rows that are not written
 * here, and rows whose group is skipped because it is null, keep whatever they held before.
 */
#pragma warning disable 108

using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// The root object is passed by ref but is only read here, never reassigned. The grid is
        /// filled top to bottom in groups, and blank rows such as 4, 10, 17 and 37 lie between the
        /// groups and are never touched by this method.
        /// </summary>
        private void ImportPartA_OI(ref ITR6JSon ITR6)
        {
            // Column 4 is the only column this method writes, so moving the value column in the
            // sheet means changing only this number.
            int colindex = 4;
            // When PARTA_OI is null the method returns without writing anything, so the sheet is
            // not cleared of earlier data. Inside this block only MethodOfValClgStk and
            // NoOfEmployeesEmployed are checked for null. Every other nested group is read
            // directly, so the code expects those groups to be present.
            if (!Information.IsNothing(ITR6.PARTA_OI))
            {
                
                // The last argument false gives a binary, case-sensitive compare, so only the
                // exact text "MERC" shows Mercantile. "merc", an empty string or null all fall
                // through to Cash.
                if (Operators.CompareString(ITR6.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
                {
                    sprOI_Sheet1.Cells[0, colindex].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, colindex].Text = "Cash";

                }

				
				// Same case-sensitive test: only "Y" shows Yes, and anything else, including "y"
				// or a missing value, shows No.
				if (Operators.CompareString(ITR6.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
				{
					sprOI_Sheet1.Cells[1, colindex].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, colindex].Text = "No";
				}
				
				// Conversion.Val reads the leading number of a text value and then turns it back
				// into a string. For example, "1500" becomes 1500.0 and is shown as "1500", while
				// "1,500" stops parsing at the comma and shows "1". Empty or non-numeric text
				// shows "0".
				sprOI_Sheet1.Cells[2, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfDeviatDueAcctMeth));
                sprOI_Sheet1.Cells[3, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DecProOrIncLossUs145_2));
                // When MethodOfValClgStk is missing, rows 5 to 9 are not written at all and keep
                // their earlier contents rather than being reset to 0 or No.
                if (!Information.IsNothing(ITR6.PARTA_OI.MethodOfValClgStk))
                {
                    sprOI_Sheet1.Cells[5, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
                    sprOI_Sheet1.Cells[6, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
                    
					// The stock-valuation change flag uses the same exact "Y" test as the
					// accounting-method flag, so it writes Yes or No into row 7.
					if (Operators.CompareString(ITR6.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
					{
						sprOI_Sheet1.Cells[7, colindex].Text = "Yes";
					}
					else
					{
						sprOI_Sheet1.Cells[7, colindex].Text = "No";
					}
					
					sprOI_Sheet1.Cells[8, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.EffectOnPL));
                    sprOI_Sheet1.Cells[9, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
                }
                // Rows 11 to 16 come from NoCredToPLAmt. The total in row 16 is copied from the
                // JSON and is not recomputed from rows 11 to 15, so the sheet shows whatever total
                // the file carried.
                sprOI_Sheet1.Cells[11, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.Section28Items));
                sprOI_Sheet1.Cells[12, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
                sprOI_Sheet1.Cells[13, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
                sprOI_Sheet1.Cells[14, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.OthItemInc));
                sprOI_Sheet1.Cells[15, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.CapReceipt));
                sprOI_Sheet1.Cells[16, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));
                
				// Rows 18 to 36 come from AmtDisallUs36, skipping row 17. Row 36 is again the
				// stored total, not a sum worked out here.
				sprOI_Sheet1.Cells[18, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.StkInsurPrem));
                sprOI_Sheet1.Cells[19, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
                sprOI_Sheet1.Cells[20, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
                sprOI_Sheet1.Cells[21, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
                sprOI_Sheet1.Cells[22, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
                sprOI_Sheet1.Cells[23, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
                sprOI_Sheet1.Cells[24, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
                sprOI_Sheet1.Cells[25, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
                sprOI_Sheet1.Cells[26, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
                sprOI_Sheet1.Cells[27, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.OthFundAmt));
                sprOI_Sheet1.Cells[28, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
                sprOI_Sheet1.Cells[29, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
                sprOI_Sheet1.Cells[30, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
                sprOI_Sheet1.Cells[31, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
                sprOI_Sheet1.Cells[32, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
                sprOI_Sheet1.Cells[33, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
                
				// Rows 34 and 35 continue the same AmtDisallUs36 group directly after row 33, with
				// no gap row before the total.
				sprOI_Sheet1.Cells[34, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
                
				sprOI_Sheet1.Cells[35, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
                sprOI_Sheet1.Cells[36, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));
                // The employee counts in rows 38 to 40 sit in a nested object that may be absent;
                // then those rows are left unchanged. Row 40's Total is taken from the JSON rather
                // than added from rows 38 and 39.
                if (!Information.IsNothing(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed))
                {
                    sprOI_Sheet1.Cells[38, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
                    sprOI_Sheet1.Cells[39, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
                    sprOI_Sheet1.Cells[40, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));
                }
                // Rows 42 to 52 come from AmtDisallUs37, with row 52 holding the stored total.
                sprOI_Sheet1.Cells[42, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
                sprOI_Sheet1.Cells[43, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PersonalExp));
                sprOI_Sheet1.Cells[44, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
                sprOI_Sheet1.Cells[45, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
                
				sprOI_Sheet1.Cells[46, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
                
				sprOI_Sheet1.Cells[47, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
                
				sprOI_Sheet1.Cells[48, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OffenceExp));
                
				sprOI_Sheet1.Cells[49, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.SocialRespCSR));
                
				sprOI_Sheet1.Cells[50, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.ContigentLiability));
                
				sprOI_Sheet1.Cells[51, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
                sprOI_Sheet1.Cells[52, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));
                // Unlike the other groups, the AmtDisallUs40 amounts in rows 54 to 64 go straight
                // into Value with no Val conversion. The cell therefore receives the property's
                // own value and type, and a null stays null instead of becoming 0.
                sprOI_Sheet1.Cells[54, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt;
                sprOI_Sheet1.Cells[55, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiaChapXVIIBAmt;
                sprOI_Sheet1.Cells[56, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt;
                sprOI_Sheet1.Cells[57, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt;
                sprOI_Sheet1.Cells[58, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits;
                
				sprOI_Sheet1.Cells[59, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.WTAmt;
                sprOI_Sheet1.Cells[60, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee;
                
				sprOI_Sheet1.Cells[61, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.IntSalBonPartner;
				
				sprOI_Sheet1.Cells[62, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyOthDisallowance;
                sprOI_Sheet1.Cells[63, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40;
                // Row 64 comes after the group total in row 63, so it is not part of that total's
                // row range.
                sprOI_Sheet1.Cells[64, colindex].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr;
                // Rows 66 to 71 return to the text-through-Val pattern for AmtDisallUs40A, with
                // row 71 as the stored total.
                sprOI_Sheet1.Cells[66, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
                sprOI_Sheet1.Cells[67, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
                
				sprOI_Sheet1.Cells[68, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
                sprOI_Sheet1.Cells[69, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
                sprOI_Sheet1.Cells[70, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
                sprOI_Sheet1.Cells[71, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
                // Rows 73 to 82 read AmtUs43B under AmtDisallUs43BPyNowAll. Rows 84 to 93 read
                // fields with the same names under AmtDisall43B. The two blocks share one layout,
                // so a change to the field order in one block usually has to be repeated in the
                // other.
                sprOI_Sheet1.Cells[73, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[74, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[75, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[76, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[77, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[78, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[79, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[80, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[81, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[82, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));
                // This is the second AmtUs43B block, from AmtDisall43B. Both this group and its
                // inner AmtUs43B are read without a null check.
                sprOI_Sheet1.Cells[84, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
                
				sprOI_Sheet1.Cells[85, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[86, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
                
				sprOI_Sheet1.Cells[87, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
                
				sprOI_Sheet1.Cells[88, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
                
				sprOI_Sheet1.Cells[89, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
                
				sprOI_Sheet1.Cells[90, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
                
				sprOI_Sheet1.Cells[91, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
                
				sprOI_Sheet1.Cells[92, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
                
				sprOI_Sheet1.Cells[93, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));
                
				// Rows 95 to 103 come from the two-level path
				// AmtExciseCustomsVATOutstanding.ExciseCustomsVAT, and row 103 is the stored total
				// for that group.
				sprOI_Sheet1.Cells[95, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
                sprOI_Sheet1.Cells[96, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
                sprOI_Sheet1.Cells[97, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
                sprOI_Sheet1.Cells[98, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
                sprOI_Sheet1.Cells[99, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
                sprOI_Sheet1.Cells[100, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
                sprOI_Sheet1.Cells[101, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                sprOI_Sheet1.Cells[102, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
                sprOI_Sheet1.Cells[103, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));
                // Rows 104 to 110 are single top-level PARTA_OI amounts with no group heading row
                // between them. DeemedProfUs33ABs and DeemedProfUs33AB are separate properties
                // feeding separate rows 104 and 105.
                sprOI_Sheet1.Cells[104, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABs));
                sprOI_Sheet1.Cells[105, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AB));
                sprOI_Sheet1.Cells[106, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABA));
                
				sprOI_Sheet1.Cells[107, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AC));
                sprOI_Sheet1.Cells[108, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfTaxAmtUs41));
                sprOI_Sheet1.Cells[109, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.PriorAmtIncCrDrPL));
                sprOI_Sheet1.Cells[110, colindex].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmountOfExpDisAllwUs14A));
                // The last row takes ScheduleTPSAFlg as a raw Value. Unlike the other flags, it is
                // not turned into Yes or No, so the cell shows the stored code itself.
                sprOI_Sheet1.Cells[111, colindex].Value = ITR6.PARTA_OI.ScheduleTPSAFlg;
                
			}
		}
	}
}
