/*
 * Rebuilds one assessee's TDS and TCS detail rows for the current assessment year from the
 * deduction grids of the ITR form chosen by ITRName. It first deletes the TDSDetails rows that
 * match the assessee, TPITRMod1.strAY and TDSfor 'Other'. It then fetches a table with the same
 * filter to act as a container with the right columns. Each switch branch walks that form's grids,
 * skips rows whose first cell is blank, and appends one DataRow per remaining grid row with fixed
 * Description and TDSTCS labels. The select text left in the shared TPITRMod1.strsql is then
 * passed to Connect.UpdateDataSet together with the filled table.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// ITRName must be exactly "1", "2", "3" or "4" to add rows; any other value, including
        /// null, falls through the switch with an empty table, but the delete at the start has
        /// already run by then. lnAssNo goes through Conversions.ToString both in the SQL and in
        /// the AssesseeNo column, so 1024 becomes "1024". Grids are read from the default form
        /// instances in MyProject.Forms, so their current contents are what gets saved.
        /// </summary>
        private void SaveTDS_TCS2024(string ITRName, long lnAssNo)
        {
            // The delete runs at once, before any grid is read, so the old rows are gone even if a
            // later step throws. The assessee number and AY are quoted inside the SQL text.
            TPITRMod1.strsql = "delete from TDSDetails where AssesseeNo='" + Conversions.ToString(lnAssNo) + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
            Connect.RunSql(TPITRMod1.strsql);
            // Uses the same WHERE clause as the delete, so the fetch returns the TDSDetails
            // columns and, once the delete has gone through, no rows. This select stays in
            // TPITRMod1.strsql and is the text handed to UpdateDataSet at the end, so nothing in
            // between may reassign that shared field.
            TPITRMod1.strsql = "Select * from TDSDetails where AssesseeNo='" + Conversions.ToString(lnAssNo) + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
            // dt only collects the new rows; every DataRow below is built from it so it carries
            // the fetched column set.
            var dt = Connect.GetTable(TPITRMod1.strsql);

            // Null is mapped to the empty string so the switch does not throw on it; the empty
            // string matches no case.
            switch (ITRName ?? "")
            {
                // ITR1 reads four grids from frmITR1_24, all with TAN in column 0 and, where
                // present, the name in column 1.
                case "1":
                    {
                        // Salary grid layout: column 0 TAN, 1 deductor name, 2 amount paid, 3 tax
                        // deducted. Column 3 also fills AmountClaimed, so the whole deducted
                        // amount is claimed; DeductedYear and AmountCarryfd are not set for these
                        // rows.
                        var loopTo = MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
                        // The upper bound is computed once before the loop. NonEmptyRowCount 0
                        // gives a bound of -1 and no passes; a count of 3 visits indices 0, 1 and
                        // 2.
                        for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
                        {
                            // CompareString with false compares in binary mode, and VB string
                            // comparison treats null as equal to "", so a row whose first cell is
                            // blank or null is skipped.
                            if (Operators.CompareString(MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                // NewRow only builds a detached row with dt's columns; it joins
                                // the table only at Rows.Add, so a throw while filling leaves dt
                                // unchanged.
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Salary";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 0].Text;
                                // Conversion.Val reads only the leading number of the cell's text
                                // and yields 0 when there is none, so "1500" gives 1500, "12abc"
                                // gives 12 and an empty cell gives 0.
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 2].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 3].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[i, 3].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // Other-sources grid layout: 0 TAN, 1 name, 2 amount paid, 3 deducted
                        // year, 4 tax deducted (also used as AmountClaimed), 5 amount carried
                        // forward.
                        var loopTo2 = MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Other Sources";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 2].Value);
                                // DeductedYear takes the raw cell Value without Val, so the stored
                                // value is whatever object the cell holds rather than a number.
                                dr["DeductedYear"] = MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 3].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 4].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 4].Value);
                                // AmountCarryfd is read from its own column and is not derived
                                // from the deducted and claimed amounts.
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS16A_Sheet1.Cells[i, 5].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // This grid uses the same six-column layout as the other-sources grid
                        // above; its rows are labelled TDS under the 194IB rent description.
                        var loopTo4 = MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 2].Value);
                                dr["DeductedYear"] = MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 3].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 4].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 4].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTDS26QC_Sheet1.Cells[i, 5].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // The TCS grid uses the same six-column layout again; its rows get TDSTCS
                        // "TCS" and the same 194IB description text as the previous block.
                        var loopTo6 = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo7 = loopTo6; i <= loopTo7; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TCS";
                                dr["DeductorName"] = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 2].Value);
                                dr["DeductedYear"] = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 3].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 4].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 4].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 5].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        break;
                    }
                // ITR4 reads three grids from frmITR4_24 and its TCS rows from the TCS sheet of
                // frmITR1_24.
                case "4":
                    {
                        // The salary grid has the same four-column layout as ITR1's: 0 TAN, 1
                        // name, 2 paid, 3 deducted, and column 3 again doubles as the claimed
                        // amount.
                        var loopTo12 = MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo13 = loopTo12; i <= loopTo13; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Salary";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 2].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 3].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[i, 3].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // Unlike the salary grid, this one has no deductor name and takes the
                        // claimed amount from its own column: 0 TAN, 5 amount paid, 3 tax
                        // deducted, 4 amount claimed, 7 carried forward.
                        var loopTo14 = MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo15 = loopTo14; i <= loopTo15; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Other Sources";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text;
                                // Column order here is not sequential: AmountPaid comes from
                                // column 5, after the deducted and claimed columns 3 and 4.
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 3].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 4].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDSOnOthThanSal_Sheet1.Cells[i, 7].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // Same six-column layout as the ITR1 26QC grid: 0 TAN, 1 name, 2 paid, 3
                        // year, 4 deducted and claimed, 5 carried forward.
                        var loopTo16 = MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo17 = loopTo16; i <= loopTo17; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 2].Value);
                                dr["DeductedYear"] = MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 3].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 4].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 4].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR4_24.sprTDS26QC_Sheet1.Cells[i, 5].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // Both the row count and the cells come from frmITR1_24's TCS sheet, read
                        // with a wider layout than in the ITR1 branch: 0 TAN, 6 amount paid, 4 tax
                        // deducted, 5 amount claimed, 8 carried forward, and no name.
                        var loopTo18 = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo19 = loopTo18; i <= loopTo19; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TCS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 6].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 4].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 5].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR1_24.sprTCS_Sheet1.Cells[i, 8].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        break;
                    }
                // ITR2 reads four grids from frmITR2_24, and two of them keep the TAN outside
                // column 0.
                case "2":
                    {
                        // Same four-column salary layout as ITR1 and ITR4, with column 3 filling
                        // both TaxDeducted and AmountClaimed.
                        var loopTo25 = MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo26 = loopTo25; i <= loopTo26; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Salary";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 2].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 3].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16_Sheet1.Cells[i, 3].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // The blank test uses column 0, but the TAN comes from column 3, so a row
                        // is saved only when column 0 has text, whatever column 3 holds. Amounts:
                        // 13 paid, 6 deducted, 9 claimed, 15 carried forward; no name is stored.
                        var loopTo27 = MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo28 = loopTo27; i <= loopTo28; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Other Sources";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 3].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 13].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 6].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 9].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS16A_Sheet1.Cells[i, 15].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // The 26QB grid shares the column positions of the other-sources grid (3
                        // TAN, 6 deducted, 9 claimed, 13 paid, 15 carried forward); the different
                        // assignment order has no effect on the row.
                        var loopTo29 = MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo30 = loopTo29; i <= loopTo30; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 3].Text;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 6].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 9].Value);
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 13].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTDS26QB_Sheet1.Cells[i, 15].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // This TCS layout has no amount-paid column: 0 TAN, 1 name, 2 tax
                        // deducted, 3 claimed, 4 carried forward. AmountPaid keeps whatever
                        // default dt's column gives a new row.
                        var loopTo31 = MyProject.Forms.frmITR2_24.sprTCS_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo32 = loopTo31; i <= loopTo32; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TCS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 0].Text;
                                dr["DeductorName"] = MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 1].Text;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 2].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 3].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR2_24.sprTCS_Sheet1.Cells[i, 4].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        break;
                    }
                // ITR3 reads four grids from frmITR3_24; two of them also fill CertificateNo,
                // which no other branch sets.
                case "3":
                    {
                        // Same four-column salary layout as the other forms, with column 3 serving
                        // as both deducted and claimed.
                        var loopTo37 = MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo38 = loopTo37; i <= loopTo38; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Salary";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorName"] = MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 1].Text;
                                dr["DeductorTAN"] = MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 0].Text;
                                dr["AmountPaid"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 2].Value);
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 3].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16_Sheet1.Cells[i, 3].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // The blank test is on column 0 while the TAN is in column 1. Then 2 holds
                        // the name, 3 the certificate number, 4 the deducted year (stored raw), 6
                        // the tax deducted, 10 the claimed amount and 14 the carried-forward
                        // amount. AmountPaid is not set.
                        var loopTo39 = MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo40 = loopTo39; i <= loopTo40; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "from Other Sources";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 1].Text;
                                dr["DeductorName"] = MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 2].Text;
                                // The certificate number is stored as the cell's display Text, not
                                // parsed.
                                dr["CertificateNo"] = MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 3].Text;
                                dr["DeductedYear"] = MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 4].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 6].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 10].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS16A_Sheet1.Cells[i, 14].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // The 26QB grid has the same columns as the ITR3 other-sources grid,
                        // including the certificate number and raw year.
                        var loopTo41 = MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo42 = loopTo41; i <= loopTo42; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TDS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 1].Text;
                                dr["DeductorName"] = MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 2].Text;
                                dr["CertificateNo"] = MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 3].Text;
                                dr["DeductedYear"] = MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 4].Value;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 6].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 10].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTDS26QB_Sheet1.Cells[i, 14].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        // Same five-column TCS layout as ITR2 (0 TAN, 1 name, 2 deducted, 3
                        // claimed, 4 carried forward); no AmountPaid.
                        var loopTo43 = MyProject.Forms.frmITR3_24.sprTCS_Sheet1.NonEmptyRowCount - 1;
                        for (int i = 0, loopTo44 = loopTo43; i <= loopTo44; i += 1)
                        {
                            if (Operators.CompareString(MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                DataRow dr = dt.NewRow();
                                dr["AssesseeNo"] = Conversions.ToString(lnAssNo);
                                dr["AY"] = TPITRMod1.strAY;
                                dr["TDSfor"] = "";
                                dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
                                dr["TDSTCS"] = "TCS";
                                dr["DeductorTAN"] = MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 0].Text;
                                dr["DeductorName"] = MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 1].Text;
                                dr["TaxDeducted"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 2].Value);
                                dr["AmountClaimed"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 3].Value);
                                dr["AmountCarryfd"] = Conversion.Val(MyProject.Forms.frmITR3_24.sprTCS_Sheet1.Cells[i, 4].Value);
                                dt.Rows.Add(dr);
                            }
                        }

                        break;
                    }
            }

            // Runs for every ITRName, including values that matched no case, in which case dt
            // holds no added rows. It receives the select still held in TPITRMod1.strsql and the
            // table whose new rows were added through Rows.Add.
            Connect.UpdateDataSet(TPITRMod1.strsql, dt);
        }
    }
}
