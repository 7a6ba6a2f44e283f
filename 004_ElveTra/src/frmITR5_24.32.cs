/*
 * Loads the assessee's deduction records for the current assessment year from several tables and
 * writes them into the form's spreadsheet grids and textboxes. Fill_VIA_80Details sends Chapter VI
 * rows to either the 80P grid or the general deduction grid, then folds the 80P total into one
 * deduction row. It calls the grids' change handlers and caps the deductible amounts at a total
 * taken from dtTaxDetails. Then it fills the 80IA, 80IB and 80IC textboxes.
 * FillDeduction_80GGC_80IAC_80LA copies rows into three more grids, and Fill80PBussCode turns an
 * 80P subsection code into a numeric business code. Both fill methods build every query in the
 * shared TPITRMod1.strsql, and dtTaxDetails must already be loaded before Fill_VIA_80Details runs.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
    /// <summary>
    /// Only the first row's DeductibleAmtTotal column is read, as the cap on the deduction grid; it
    /// must be non-null when Fill_VIA_80Details runs because its Rows are read without a null
    /// check.
    /// </summary>
    private DataTable dtTaxDetails;
    /// <summary>
    /// Row index for the 80GGC loop; being a field, it keeps its last value after
    /// FillDeduction_80GGC_80IAC_80LA returns.
    /// </summary>
    private int i;

    /// <summary>
    /// This method fills the deduction in 80P,80IA,80IB,80IC sections, corresponding textboxes and relevant sheets.
    /// </summary>
    private void Fill_VIA_80Details() // Deduction IS BEING FILLED
    {
        /// <summary>
        /// Get the deductions from the chapter VI in the DataTable
        /// </summary>
        int ii = 0;
        // Next free row in spr80P, counted apart from ii so that 80P rows and other deductions
        // each fill their own grid from row 0.
        int i80P = 0;

        // Running 80P total, rounded to a whole number at each addition: 1500.4 then 2000.6 gives
        // Round(1500.4)=1500, then Round(3500.6)=3501.
        long amt80P = 0;

        // Every query filters on the assessee number and assessment year held in TPITRMod1.
        TPITRMod1.strsql = "select Deduction,DedGrossAmt,DeductibleAmt,DedOtherInfo from Deduction where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
        DataTable deductionDataTable = Connect.GetTable(TPITRMod1.strsql);

        // The growth check runs for every record, 80P or not, so row ii of sprDeduction exists
        // before the else branch writes to it.
        for (int ij = 0, loopTo = deductionDataTable.Rows.Count - 1; ij <= loopTo; ij++) {
            if (ii >= sprDeduction_Sheet1.RowCount) {
                sprDeduction_Sheet1.RowCount += 1;
            }

            /// <summary>
            /// If Deduction chapter is 80P then fill the spr80P grid with the respective values
            /// else fill the deduction grid with the gross and deductible amounts.
            /// </summary>
            if ("80P".Equals(deductionDataTable.Rows[ij]["Deduction"].ToString().Split(new char[] { '-' }).ElementAt(0).Trim(), StringComparison.Ordinal)) {
                // spr80P grows one row at a time as 80P records arrive.
                if (i80P >= spr80P_Sheet1.RowCount) {
                    spr80P_Sheet1.RowCount += 1;
                }
                // DedOtherInfo holds the 80P subsection code; column 1 then gets its business code
                // from Fill80PBussCode, and a code with no match is stored unchanged.
                spr80P_Sheet1.Cells[i80P, 0].Text = deductionDataTable.Rows[ij]["DedOtherInfo"].ToString();
                spr80P_Sheet1.Cells[i80P, 1].Value = Fill80PBussCode(Conversions.ToString(spr80P_Sheet1.Cells[i80P, 0].Value));
                // Conversion.Val turns empty or non-numeric text into 0, so a blank amount shows
                // as "0"; columns 2 and 3 both receive the deductible amount.
                spr80P_Sheet1.Cells[i80P, 2].Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[ij]["DeductibleAmt"].ToString()));
                spr80P_Sheet1.Cells[i80P, 3].Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[ij]["DeductibleAmt"].ToString()));
                i80P += 1;
                // The value is already numeric, so the outer Val call leaves it unchanged.
                amt80P = (long)Math.Round((double)amt80P + Conversion.Val(Conversion.Val(deductionDataTable.Rows[ij]["DeductibleAmt"].ToString())));
            } else {
                // Only the section text before the first '-' is kept, trimmed, so the deduction
                // grid shows the bare section.
                sprDeduction_Sheet1.Cells[ii, 0].Text = deductionDataTable.Rows[ij]["Deduction"].ToString().Split(new char[] { '-' }).ElementAt(0).Trim();
                sprDeduction_Sheet1.Cells[ii, 1].Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[ij]["DedGrossAmt"].ToString()));
                sprDeduction_Sheet1.Cells[ii, 2].Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[ij]["DeductibleAmt"].ToString()));
                ii += 1;
            }


        }

        // All 80P records collapse into one "80P" row in the deduction grid, placed after the last
        // non-80P row, with gross and deductible both set to the rounded total; nothing is added
        // when the total is zero.
        if (amt80P != 0) {
            sprDeduction_Sheet1.Cells[ii, 0].Text = "80P";
            sprDeduction_Sheet1.Cells[ii, 1].Text = Conversions.ToString(amt80P);
            sprDeduction_Sheet1.Cells[ii, 2].Text = Conversions.ToString(amt80P);
        }
        // The handlers are called directly with null sender and arguments, and the cap check below
        // reads txtTotalDeductionAllowable after they have run.
        sprDeduction_Change(null, null);
        spr80P_Change(null, null);

        //Do 80G rounding of
        if (dtTaxDetails.Rows.Count > 0 && Conversion.Val(txtTotalDeductionAllowable.Text) > Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString())) {
            // Worked example: cap 50000 with rows 30000, 40000, 10000; row 0 is below the cap so
            // 20000 remains, row 1 is set to 20000 and the remainder becomes 0, and row 2 is set
            // to 0, giving exactly 50000.
            var ad80G = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());

            // Only rows up to NonEmptyRowCount are visited, which includes the summary 80P row
            // written above.
            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (ii = 0; ii <= loopTo; ii++) {
                /// <summary>
                /// if existing Deduction is more than amount left to fill or amount left is -ve
                /// Fill the deducible amount with amount left and make amount left zero
                /// else Keep adjusting the amount against the amount already filled
                /// </summary>
                if ((Conversion.Val(sprDeduction_Sheet1.Cells[ii, 2].Value) >= ad80G) & ad80G >= 0d) {
                    sprDeduction_Sheet1.Cells[ii, 2].Value = ad80G;
                    ad80G = 0d;
                } else {
                    // A row smaller than what remains keeps its value and uses up that much of the
                    // cap.
                    ad80G -= Conversion.Val(sprDeduction_Sheet1.Cells[ii, 2].Value);
                }
            }
        }

        // Runs again so totals reflect the capped amounts.
        sprDeduction_Change(null, null);

        //Sec 80IA, 80IB, 80IC

        TPITRMod1.strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + SqlText(TPITRMod1.strAY) + "'";
        deductionDataTable = new DataTable();

        deductionDataTable = Connect.GetTable(TPITRMod1.strsql);
        // Only the first matching row is read; with no rows the textboxes keep whatever they held.
        if (deductionDataTable.Rows.Count > 0) {
            txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtInfraStructure"].ToString()));
            txtPOWER.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtPower"].ToString()));
        }

        TPITRMod1.strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + SqlText(TPITRMod1.strAY) + "'";
        deductionDataTable = new DataTable();
        deductionDataTable = Connect.GetTable(TPITRMod1.strsql);
        // Each amount passes through Val, so null or blank columns display as 0.
        if (deductionDataTable.Rows.Count > 0) {
            txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtJammuKashmir"].ToString()));
            txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtMineralOil"].ToString()));
            txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtHouseProjects"].ToString()));
            txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtPackaging"].ToString()));
            txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(deductionDataTable.Rows[0]["AmtChainFacility"].ToString()));
        }

        // The 80IC table can hold several rows per assessee, one per SrNo.
        TPITRMod1.strsql = "select * from DeductionSec80IC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + SqlText(TPITRMod1.strAY) + "'";
        deductionDataTable = new DataTable();
        deductionDataTable = Connect.GetTable(TPITRMod1.strsql);
        var loopTo1 = deductionDataTable.Rows.Count - 1;
        for (ii = 0; ii <= loopTo1; ii++) {
            // Each SrNo routes its DeductionAmt to one textbox; "3" and any other value has no
            // case and is ignored. The when clauses repeat the label's ordinal test, and the
            // amount is copied as raw text without Val, unlike the 80IA and 80IB fields.
            switch (deductionDataTable.Rows[ii]["SrNo"].ToString()) {
                case "0" when "0".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSTRL_SIKKIM.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "1" when "1".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_HP.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "2" when "2".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_UTTARANCHAL.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "4" when "4".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_ASSAM.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "5" when "5".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_ARUNPRADESH.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "6" when "6".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_MANIPUR.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "7" when "7".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_MIZORAM.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "8" when "8".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_MEGHALAYA.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "9" when "9".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_NAGALND.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;

                case "10" when "10".Equals(deductionDataTable.Rows[ii]["SrNo"].ToString(), StringComparison.Ordinal):
                    txtINDSRTL_TRIPURA.Text = deductionDataTable.Rows[ii]["DeductionAmt"].ToString();
                    break;
            }
        }
        // Only the last table fetched is disposed; the earlier ones were replaced by reassignment.
        deductionDataTable.Dispose();
    }

    /// <summary>
    /// This method fills the data in the sheets spr80GGC,sprSch80IAC and sprsch80LA
    /// </summary>
    private void FillDeduction_80GGC_80IAC_80LA()
    {
        // One DataTable variable is reused for all three queries, each GetTable result replacing
        // the last.
        var dt80GGC = new DataTable();

        TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";

        /// <summary>
        /// Fetch Data from table "Contribution80GGC"
        /// </summary>
        dt80GGC = new DataTable();
        dt80GGC = Connect.GetTable(TPITRMod1.strsql);

        /// <summary>
        /// loop records in dt80GGC
        /// fill the spr80GGC with records of dt80GGC
        /// </summary>
        i = 0;
        // An empty result gives a bound of -1, so the loop does not run and the grid is left as it
        // was.
        var loopTo = dt80GGC.Rows.Count - 1;
        while (i <= loopTo) {
            // Growth happens when i reaches RowCount - 1, so one spare row stays beyond the last
            // filled one: with RowCount 1, row 0 raises it to 2.
            if (i >= spr80GGC_Sheet1.RowCount - 1) {
                spr80GGC_Sheet1.RowCount += 1;
            }

            spr80GGC_Sheet1.Cells[i, 0].Text = dt80GGC.Rows[i]["ContributionDate"].ToString();
            spr80GGC_Sheet1.Cells[i, 1].Text = dt80GGC.Rows[i]["CashContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 2].Text = dt80GGC.Rows[i]["OthContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 3].Text = dt80GGC.Rows[i]["Totalcontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 4].Text = dt80GGC.Rows[i]["Eligiblecontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 5].Text = dt80GGC.Rows[i]["TransactionRefr"].ToString();
            spr80GGC_Sheet1.Cells[i, 6].Text = dt80GGC.Rows[i]["IFSCCode"].ToString();

            i += 1;
        }

        // Called after the loop so the handler sees every copied row.
        spr80GGC_Change(null, null);

        //Filling the data in the spr80IAC sheet

        TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";

        // With no rows, neither the 80IAC nor the 80LA grid is touched.
        dt80GGC = Connect.GetTable(TPITRMod1.strsql);
        if (dt80GGC.Rows.Count > 0) {
            /// <summary>
            /// loop records in dt80GGC
            /// fill the spr80IAC with records of dt80GGC
            /// </summary>
            var loopTo1 = (short)(dt80GGC.Rows.Count - 1);
            // The index is a short; a count above 32767 would wrap the bound negative under the
            // unchecked cast, and no rows would be copied.
            for (short ij = 0; ij <= loopTo1; ij++) {
                // Same spare-row rule as the 80GGC grid.
                if (ij >= sprSch80IAC_Sheet1.RowCount - 1) {
                    sprSch80IAC_Sheet1.RowCount += 1;
                }

                sprSch80IAC_Sheet1.Cells[ij, 0].Text = dt80GGC.Rows[ij]["DateIncorporation"].ToString();
                sprSch80IAC_Sheet1.Cells[ij, 1].Text = dt80GGC.Rows[ij]["NatureofBuss"].ToString();
                sprSch80IAC_Sheet1.Cells[ij, 2].Text = dt80GGC.Rows[ij]["CertificateNo"].ToString();
                sprSch80IAC_Sheet1.Cells[ij, 3].Text = dt80GGC.Rows[ij]["FirstAY"].ToString();
                sprSch80IAC_Sheet1.Cells[ij, 4].Text = dt80GGC.Rows[ij]["DeductionAmt"].ToString();
            }
        }

        TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";

        dt80GGC = Connect.GetTable(TPITRMod1.strsql);
        if (dt80GGC.Rows.Count > 0) {
            /// <summary>
            /// loop records in dt80GGC
            /// fill the spr80LA with records of dt80GGC
            /// </summary>
            var loopTo2 = (short)(dt80GGC.Rows.Count - 1);
            for (short ij = 0; ij <= loopTo2; ij++) {
                // Same spare-row rule as the 80GGC grid.
                if (ij >= sprsch80LA_Sheet1.RowCount - 1) {
                    sprsch80LA_Sheet1.RowCount += 1;
                }

                sprsch80LA_Sheet1.Cells[ij, 0].Text = dt80GGC.Rows[ij]["Typeofentity"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 1].Text = dt80GGC.Rows[ij]["TypeofIncome"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 2].Text = dt80GGC.Rows[ij]["AuthoReigistration"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 3].Text = dt80GGC.Rows[ij]["DateofRegist"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 4].Text = dt80GGC.Rows[ij]["RegistrationNo"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 5].Text = dt80GGC.Rows[ij]["FirstAY"].ToString();
                sprsch80LA_Sheet1.Cells[ij, 6].Text = dt80GGC.Rows[ij]["DeductionAmt"].ToString();
            }
        }

        // Only the 80LA handler is invoked here; no handler is called for the 80IAC grid.
        sprsch80LA_Change(null, null);

        //dispose dt80GGC
        dt80GGC.Dispose();
    }

    /// <summary>
    /// This method returns the businesscode based on the type of business of company. For e.g. if inputValue 
    /// is Sec 80P-2(a)(i), return businesscode as 23001 else if 80P-2(a)(ii) return 23002.
    /// </summary>
    /// <param name="strP">String value of the Sec 80P-2 code selected</param>
    /// <returns>Businesscode for the corresponding input value</returns>
    private string Fill80PBussCode(string strP)
    {
        // A separate copy is switched on so strP can be overwritten with the result inside the
        // cases.
        var argswitch_arg_strP = strP;

        // Matching is exact and case-sensitive, so "Sec80P2b" returns "23008" while "sec80p2b" or
        // an unknown code comes back unchanged; a null argument matches no case and null is
        // returned.
        switch (argswitch_arg_strP)
        {
            case "Sec80P2ai" when "Sec80P2ai".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23001";
                break;

            case "Sec80P2aii" when "Sec80P2aii".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23002";
                break;

            case "Sec80P2aiii" when "Sec80P2aiii".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23003";
                break;

            case "Sec80P2aiv" when "Sec80P2aiv".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23004";
                break;

            case "Sec80P2av" when "Sec80P2av".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23005";
                break;

            case "Sec80P2avi" when "Sec80P2avi".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23006";
                break;

            case "Sec80P2avii" when "Sec80P2avii".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23007";
                break;

            case "Sec80P2b" when "Sec80P2b".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23008";
                break;

            case "Sec80P2ci" when "Sec80P2ci".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23009";
                break;

            case "Sec80P2cii" when "Sec80P2cii".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23010";
                break;

            case "Sec80P2d" when "Sec80P2d".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23011";
                break;

            case "Sec80P2e" when "Sec80P2e".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23012";
                break;

            case "Sec80P2f" when "Sec80P2f".Equals(argswitch_arg_strP, StringComparison.Ordinal):
                strP = "23013";
                break;
        }

        // Returns the mapped code, or the input itself when no case matched.
        return strP;
    }
}
