/*
 * Loads an ITR-6 return from a JSON file into the form's spreadsheet grids and saves one of those
 * grids back to the database. ImportFromJson clears the stored IAS detail rows for the current
 * assessee and financial year, deserializes the file and stops if it has no ITR6 section. It then
 * hands the same ITR6 object, by ref, to a fixed sequence of per-schedule import methods, and
 * fires several grids' change handlers. The Schedule 112A and 115AD importer copies detail lists
 * row by row into their grids, using the class-level counter i as the next row index. Shared state
 * lives in TPITRMod1's static fields (strsql, intAssesseeNo, strFY, strAY).
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.IO;
using FarPoint.Win;
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Newtonsoft.Json;
using BriteRex.API21;
namespace ElveTra
{
    public partial class frmITR6_25
    {
        void ImportFromJson(string FileName)
        {
            // This delete runs before the file is even read, so a file rejected below still leaves
            // this assessee's IAS rows for the year removed.
            TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "' ";
            Connect.RunSql(TPITRMod1.strsql);

            // Columns 0 to 3 of this grid are read back near the end of this method, so it needs
            // at least that many columns while the schedules are imported.
            sprIASDetails_Sheet1.ColumnCount = 5;
            BriteRex.API21.ITR6_25MainJson JSON = new BriteRex.API21.ITR6_25MainJson();
            JSON = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR6_25MainJson>(System.IO.File.ReadAllText(FileName));
            // A file of another form type deserializes without an ITR6 object; the method shows a
            // message and returns before any grid is filled.
            if (Information.IsNothing(JSON.ITR.ITR6))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-6 Json file."); return;
            }
            BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6 = JSON.ITR.ITR6;
            // Every importer gets the same ITR6 instance by ref, and they run in this order, one
            // schedule after another.
            ImportPartA_GEN1(ref ITR6);
            ImportPartA_GEN2(ref ITR6);
            ImportPARTA_BS(ref ITR6);
            ImportPARTA_IndBS(ref ITR6);
            ImportPartA_PL(ref ITR6);
            ImportPartA_IndPL(ref ITR6);
            ImportPartA_OI(ref ITR6);
            ImportPARTA_QD_OL(ref ITR6);
            ImportVerification(ref ITR6);
            ImportScheduleHP(ref ITR6);
            ImportScheduleBP(ref ITR6);
            // DPM and DOA are optional sections and are imported only when present; the empty if
            // branch just skips them.
            if (Information.IsNothing(ITR6.ScheduleDPM)) { }
            else { ImportScheduleDPM(ref ITR6); }
            if (Information.IsNothing(ITR6.ScheduleDOA)) { }
            else { ImportScheduleDOA(ref ITR6); }
            ImportScheduleDEP_DCG(ref ITR6);
            ImportScheduleESR(ref ITR6);
            ImportSTCGFor23(ref ITR6);
            ImportLTCGFor23(ref ITR6);
            ImportScheduleCG(ref ITR6);
            ImportScheduleVDA(ref ITR6);
            ImportScheduleOS(ref ITR6);
            ImportScheduleCYLA(ref ITR6);
            ImportScheduleBFLA(ref ITR6);
            ImportScheduleCFL(ref ITR6);
            ImportScheduleUD(ref ITR6);
            // If the UD import left the first cell blank, it is filled with the current assessment
            // year from TPITRMod1.strAY.
            if (sprSchUD_Sheet1.Cells[0, 0].Text == "")
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            }
            ImportSchedule10AA(ref ITR6);
            ImportSchedule80G_80RA_80GGA(ref ITR6);
            ImportSchedule80GGC_80IAC_80LA(ref ITR6);
            ImportSchedule80_IA(ref ITR6);
            ImportSchedule80_IB(ref ITR6);
            ImportSchedule80_IC(ref ITR6);
            ImportScheduleVIA(ref ITR6);
            ImportScheduleSI(ref ITR6);
            ImportScheduleEI_IF(ref ITR6);
            ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref ITR6);
            if (Information.IsNothing(ITR6.ScheduleMAT)) { }
            else { ImportScheduleMAT(ref ITR6); }
            if (Information.IsNothing(ITR6.ScheduleMATC)) { }
            else { ImportScheduleMATC(ref ITR6); }
            ImportBBS_TPSA(ref ITR6);
            ImportSchedule115TD(ref ITR6);
            ImportScheduleFSI(ref ITR6);
            ImportScheduleFA(ref ITR6);
            ImportScheduleGST(ref ITR6);
            ImportScheduleFD(ref ITR6);
            ImportScheduleSH_AL(ref ITR6);
            ImportSchedule112A_115AD(ref ITR6);

            // Each change handler is called directly with a dummy sender and a ChangeEventArgs for
            // row 0, column 0. These calls run after all schedules are loaded and before the Part
            // B imports below.
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
            ImportPartB_TI(ref ITR6);
            ImportPartB_TTI(ref ITR6);
            // Stores the ITR6 reference back on the JSON root; the local variable may have been
            // reassigned through one of the ref calls.
            JSON.ITR.ITR6 = ITR6;

            // When the import produced IAS rows, the table is rewritten from the grid. The rows
            // are deleted again, an empty result is fetched for its schema, one DataRow is added
            // per non-empty grid row, and UpdateDataSet saves them. Otherwise the grid is cut to 2
            // columns and reset to 2 blank rows.
            if (sprIASDetails_Sheet1.NonEmptyRowCount > 0)
            {
                TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                // Run straight after the delete, this select returns no rows; its DataTable is
                // only used as the shape for new rows.
                TPITRMod1.strsql = "Select * from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
                DataTable DT = Connect.GetTable(TPITRMod1.strsql);
                for (Int16 i = 0; i <= sprIASDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    DataRow dr = DT.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                    dr["FY"] = TPITRMod1.strFY;
                    // Grid column 2 maps to Header, column 3 to AccountType, column 0 to
                    // Discription and column 1 to Amount.
                    dr["Header"] = sprIASDetails_Sheet1.Cells[i, 2].Text;
                    dr["AccountType"] = sprIASDetails_Sheet1.Cells[i, 3].Text;
                    dr["Discription"] = sprIASDetails_Sheet1.Cells[i, 0].Text;
                    // Conversion.Val reads the leading number in the cell value, so an empty or
                    // non-numeric cell is saved as 0.
                    dr["Amount"] = Conversion.Val(sprIASDetails_Sheet1.Cells[i, 1].Value);
                    DT.Rows.Add(dr);
                }
                Connect.UpdateDataSet(TPITRMod1.strsql, DT);
            }
            else { sprIASDetails_Sheet1.Columns.Count = 2; sprIASDetails_Sheet1.RowCount = 0; sprIASDetails_Sheet1.RowCount = 2; }
        }

        /// <summary>
        /// Fills the 112A grid and then the 115AD grid from their detail lists, skipping a schedule
        /// whose section or list is null. Rows are written from row 0 and are not cleared first, so
        /// rows past the imported count keep what they held. Each grid's change handler runs
        /// afterwards.
        /// </summary>
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule112A))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.Schedule112A.Schedule112ADtls))
                {
                    foreach (var x in ITR6.Schedule112A.Schedule112ADtls)
                    {
                        // The grid grows whenever i reaches the last row, which keeps one spare
                        // row below the data. For example, with RowCount 3 and i = 2, 2 >= 2
                        // raises RowCount to 4; row 2 is written and row 3 stays empty.
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            sprCG112A_Sheet1.RowCount += 1;
                        }
                        // Columns 0, 1 and 4 to 14 take raw values, while the ISIN code and share
                        // name in columns 2 and 3 are set as text.
                        sprCG112A_Sheet1.Cells[i, 0].Value = x.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Value = x.ShareTransferredOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 2].Text = x.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 3].Text = x.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 4].Value = x.NumSharesUnits;
                        sprCG112A_Sheet1.Cells[i, 5].Value = x.SalePricePerShareUnit;
                        sprCG112A_Sheet1.Cells[i, 6].Value = x.TotSaleValue;
                        sprCG112A_Sheet1.Cells[i, 7].Value = x.CostAcqWithoutIndx;
                        sprCG112A_Sheet1.Cells[i, 8].Value = x.AcquisitionCost;
                        sprCG112A_Sheet1.Cells[i, 9].Value = x.LTCGBeforelower6and11;
                        sprCG112A_Sheet1.Cells[i, 10].Value = x.FairMktValuePerShareunit;
                        sprCG112A_Sheet1.Cells[i, 11].Value = x.TotFairMktValueCapAst;
                        sprCG112A_Sheet1.Cells[i, 12].Value = x.ExpExclCnctTransfer;
                        sprCG112A_Sheet1.Cells[i, 13].Value = x.TotalDeductions;
                        sprCG112A_Sheet1.Cells[i, 14].Value = x.Balance;
                        i++;
                    }
                }
            }
            // The handler is called with null sender and args even when no 112A data was present.
            sprCG112A_Change(null, null);
         // The reset at the top sits inside the 112A null check, so i is reset here
         // unconditionally before it indexes the 115AD rows.
         i = 0;
            if (!Information.IsNothing(ITR6.Schedule115AD))
            {
                if(!Information.IsNothing(ITR6.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (var x in ITR6.Schedule115AD.Schedule115ADDtls)
                    {
                        // The same growth rule as for 112A applies: a row is added when i reaches
                        // the last row index, leaving one blank row at the end.
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            sprCG115AD_Sheet1.RowCount += 1;
                        }
                        sprCG115AD_Sheet1.Cells[i, 0].Value = x.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Value = x.ShareTransferredOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = x.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = x.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 4].Value = x.NumSharesUnits;
                        sprCG115AD_Sheet1.Cells[i, 5].Value = x.SalePricePerShareUnit;
                        sprCG115AD_Sheet1.Cells[i, 6].Value = x.TotSaleValue;
                        sprCG115AD_Sheet1.Cells[i, 7].Value = x.CostAcqWithoutIndx;
                        sprCG115AD_Sheet1.Cells[i, 8].Value = x.AcquisitionCost;
                        sprCG115AD_Sheet1.Cells[i, 9].Value = x.LTCGBeforelower6and11;
                        sprCG115AD_Sheet1.Cells[i, 10].Value = x.FairMktValuePerShareunit;
                        sprCG115AD_Sheet1.Cells[i, 11].Value = x.TotFairMktValueCapAst;
                        sprCG115AD_Sheet1.Cells[i, 12].Value = x.ExpExclCnctTransfer;
                        sprCG115AD_Sheet1.Cells[i, 13].Value = x.TotalDeductions;
                        sprCG115AD_Sheet1.Cells[i, 14].Value = x.Balance;
                        i++;
                    }                    
                }
            }
            // As with 112A, the 115AD change handler runs with null arguments whether or not any
            // rows were imported.
            sprCG115AD_Change(null, null);
        }
    }
}
