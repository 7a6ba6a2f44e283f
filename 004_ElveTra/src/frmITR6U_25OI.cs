/*
 * Copies the PARTA_OI part of a parsed ITR6 return object onto fixed rows of column 4 of the
 * sprOI_Sheet1 grid. ImportPartA_OI walks the nested groups of that part in a fixed order, one
 * sheet row per field, and rows between groups are not written. Numeric fields go through
 * Conversion.Val and back to text, so the cell shows the parsed number. Two-way flags are turned
 * into words, while the AmtDisallUs40 fields and ScheduleTPSAFlg go into the cell's Value
 * unchanged. The method only writes cells and returns nothing, so the row numbers are the only
 * link between the JSON fields and the sheet layout.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.CalcEngine;
using System.Xml.Schema;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon;

namespace ElveTra
{
    public partial class frmITR6U_25
    {
        /// <summary>
        /// Reads ITR6.PARTA_OI and writes each field into a hard-coded row of column C; the ref
        /// object is only read, never changed. Rows it does not write, such as 4, 10, 17 and 37,
        /// keep whatever the sheet already holds, as do all rows when PARTA_OI is missing.
        /// </summary>
        private void ImportPartA_OI(ref ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every cell written below is in column index 4, the fifth column, since FarPoint cell
            // indexes start at zero; moving the import to another column means changing only this
            // value.
            int C = 4;                 
            // Information.IsNothing is true for a null reference, so a return without this section
            // leaves the whole sheet untouched instead of blanking it.
            if (!Information.IsNothing(ITR6.PARTA_OI))
            {
                // CompareString with false as its last argument compares binary, so the match is
                // case-sensitive and a null string counts as empty; for example "MERC" gives
                // Mercantile while "merc", "CASH" or a missing value all give Cash.
                if (Operators.CompareString(ITR6.PARTA_OI.MethodOfAcct,"MERC",false)==0)
                {
                    sprOI_Sheet1.Cells[0, C].Text = "Mercantile";
                 
                }
                else
                {
                    sprOI_Sheet1.Cells[0, C].Text = "Cash";

                }

                // Only an exact "Y" shows Yes; "y", "N", an empty or a null flag all show No, so
                // row 1 always gets one of the two words.
                if (Operators.CompareString(ITR6.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
                {
                    sprOI_Sheet1.Cells[1, C].Text = "Yes";

                }

                else
                {
                    sprOI_Sheet1.Cells[1, C].Text = "No";
                }

               
              
               // Conversion.Val turns the field into a double and Conversions.ToString writes it
               // back as text, so a value of 2500 shows as "2500"; a string field is read up to
               // its first non-numeric character, so "12abc" shows as "12" and an empty string
               // shows as "0".
               sprOI_Sheet1.Cells[2, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfDeviatDueAcctMeth));
               sprOI_Sheet1.Cells[3, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DecProOrIncLossUs145_2));
               // Rows 5 to 9 are written only when the closing stock group exists; without it
               // those rows keep their earlier content while the later groups are still filled.
               if (!Information.IsNothing(ITR6.PARTA_OI.MethodOfValClgStk))
               {
                 
                  
                   sprOI_Sheet1.Cells[5, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
                   sprOI_Sheet1.Cells[6, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
                    // Same case-sensitive "Y" test as for row 1: anything but "Y" writes No into
                    // row 7.
                    if (Operators.CompareString(ITR6.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y",false)==0)
                {
                        sprOI_Sheet1.Cells[7, C].Text = "Yes";
                    }
                else
                {
                        sprOI_Sheet1.Cells[7, C].Text = "No";
                    }
                   
                    sprOI_Sheet1.Cells[8, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.EffectOnPL));
                   sprOI_Sheet1.Cells[9, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
               }
               // Rows 11 to 16 take the NoCredToPLAmt group in field order; the total in row 16 is
               // copied from the JSON, not summed from rows 11 to 15.
               sprOI_Sheet1.Cells[11, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.Section28Items));
               sprOI_Sheet1.Cells[12, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
               sprOI_Sheet1.Cells[13, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
               sprOI_Sheet1.Cells[14, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.OthItemInc));
               sprOI_Sheet1.Cells[15, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.CapReceipt));
               sprOI_Sheet1.Cells[16, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));


               // The AmtDisallUs36 group fills rows 18 to 36 with no row skipped between its items
               // and its total.
               sprOI_Sheet1.Cells[18, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.StkInsurPrem));
               sprOI_Sheet1.Cells[19, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
               sprOI_Sheet1.Cells[20, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
               sprOI_Sheet1.Cells[21, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
               sprOI_Sheet1.Cells[22, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
               sprOI_Sheet1.Cells[23, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
               sprOI_Sheet1.Cells[24, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
               sprOI_Sheet1.Cells[25, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
               sprOI_Sheet1.Cells[26, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
               sprOI_Sheet1.Cells[27, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.OthFundAmt));
               
               sprOI_Sheet1.Cells[28, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
               sprOI_Sheet1.Cells[29, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
               sprOI_Sheet1.Cells[30, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
               sprOI_Sheet1.Cells[31, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
               sprOI_Sheet1.Cells[32, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
               sprOI_Sheet1.Cells[33, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
              
               sprOI_Sheet1.Cells[34, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
                sprOI_Sheet1.Cells[35, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
                // Row 36 gets the total stored in the file rather than a sum of rows 18 to 35, so
                // a mismatch in the source is shown as it is.
                sprOI_Sheet1.Cells[36, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));
               // The employee counts in rows 38 to 40 are optional; when NoOfEmployeesEmployed is
               // null those three rows are skipped but the rest of the import goes on. Val gives
               // doubles, so a count of 12 is written as "12".
               if (!Information.IsNothing(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed))
               {
                    sprOI_Sheet1.Cells[38, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
                    sprOI_Sheet1.Cells[39, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
                    sprOI_Sheet1.Cells[40, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));                
               }
               // Rows 42 to 52 hold the AmtDisallUs37 group, with its total in row 52.
               sprOI_Sheet1.Cells[42, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
               sprOI_Sheet1.Cells[43, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PersonalExp));
               sprOI_Sheet1.Cells[44, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
               sprOI_Sheet1.Cells[45, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
               sprOI_Sheet1.Cells[46, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
                sprOI_Sheet1.Cells[47, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
                sprOI_Sheet1.Cells[48, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OffenceExp));
                sprOI_Sheet1.Cells[49, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.SocialRespCSR));
                sprOI_Sheet1.Cells[50, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.ContigentLiability));
                sprOI_Sheet1.Cells[51, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
                sprOI_Sheet1.Cells[52, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));
               // Unlike the other groups, the AmtDisallUs40 fields go to the cell's Value
               // unparsed, so the cell holds the field's own object and type, and the sheet's cell
               // type decides how it is shown.
               sprOI_Sheet1.Cells[54, C].Value = ITR6.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt;
               sprOI_Sheet1.Cells[55, C].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiaChapXVIIBAmt;
               sprOI_Sheet1.Cells[56, C].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt;
               sprOI_Sheet1.Cells[57, C].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt;
               sprOI_Sheet1.Cells[58, C].Value = ITR6.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits;
               sprOI_Sheet1.Cells[59, C].Value = ITR6.PARTA_OI.AmtDisallUs40.WTAmt;
               sprOI_Sheet1.Cells[60, C].Value = ITR6.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee;
               sprOI_Sheet1.Cells[61, C].Value = ITR6.PARTA_OI.AmtDisallUs40.IntSalBonPartner;
               sprOI_Sheet1.Cells[62, C].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyOthDisallowance;
               sprOI_Sheet1.Cells[63, C].Value = ITR6.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40;
              
               // Row 64 is part of the same Value block, placed right after the total in row 63,
               // and is not added into it here.
               sprOI_Sheet1.Cells[64, C].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr;
               // From here the Val-to-text pattern resumes for the AmtDisallUs40A group in rows 66
               // to 71.
               sprOI_Sheet1.Cells[66, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
               sprOI_Sheet1.Cells[67, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
               sprOI_Sheet1.Cells[68, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
               sprOI_Sheet1.Cells[69, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
               sprOI_Sheet1.Cells[70, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
                sprOI_Sheet1.Cells[71, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
               // Rows 73 to 82 and 84 to 93 read the same AmtUs43B field layout through two
               // different parents, AmtDisallUs43BPyNowAll and AmtDisall43B; a field added to one
               // block needs a row added in both, and the later block's start row shifted.
               sprOI_Sheet1.Cells[73, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
               sprOI_Sheet1.Cells[74, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
               sprOI_Sheet1.Cells[75, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
               sprOI_Sheet1.Cells[76, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
               sprOI_Sheet1.Cells[77, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
              
               sprOI_Sheet1.Cells[78, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
               sprOI_Sheet1.Cells[79, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
               sprOI_Sheet1.Cells[80, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
               sprOI_Sheet1.Cells[81, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
               sprOI_Sheet1.Cells[82, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));
               // Second AmtUs43B block, offset by 11 rows from the first: TaxDutyCesAmt goes to
               // row 84 here against row 73 above.
               sprOI_Sheet1.Cells[84, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
               sprOI_Sheet1.Cells[85, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
               sprOI_Sheet1.Cells[86, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
               sprOI_Sheet1.Cells[87, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
               sprOI_Sheet1.Cells[88, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
               sprOI_Sheet1.Cells[89, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
               sprOI_Sheet1.Cells[90, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
               sprOI_Sheet1.Cells[91, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
               sprOI_Sheet1.Cells[92, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
               sprOI_Sheet1.Cells[93, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));

               // Outstanding indirect tax amounts fill rows 95 to 103, with their total in row
               // 103.
               sprOI_Sheet1.Cells[95, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
                sprOI_Sheet1.Cells[96, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
                sprOI_Sheet1.Cells[97, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
                sprOI_Sheet1.Cells[98, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
                sprOI_Sheet1.Cells[99, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
                sprOI_Sheet1.Cells[100, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
                sprOI_Sheet1.Cells[101, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                sprOI_Sheet1.Cells[102, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
                sprOI_Sheet1.Cells[103, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));

                // Rows 104 to 110 take single fields directly from PARTA_OI, with no grouping
                // object and no row skipped.
                sprOI_Sheet1.Cells[104, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABs));
               sprOI_Sheet1.Cells[105, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AB));
               sprOI_Sheet1.Cells[106, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABA));
               sprOI_Sheet1.Cells[107, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AC));
               sprOI_Sheet1.Cells[108, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfTaxAmtUs41));
               sprOI_Sheet1.Cells[109, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.PriorAmtIncCrDrPL));
               sprOI_Sheet1.Cells[110, C].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmountOfExpDisAllwUs14A));
               // ScheduleTPSAFlg is put into Value as it is, not mapped to Yes or No like the
               // flags in rows 1 and 7, so row 111 shows the raw flag.
               sprOI_Sheet1.Cells[111, C].Value=ITR6.PARTA_OI.ScheduleTPSAFlg;
            }
        }
    }
}
