/*
 * Saves the business and profession part of an ITR-4 return for one assessee and assessment year,
 * reading the figures from the open ITR-4 form and writing them to the database. SaveBP2025 first
 * clears the earlier business rows for that assessee and year. Depending on TPITRMod1.blnIsMySql,
 * it then writes through either the SQL Server connection cnTPIT with SqlCommand or the MySQL
 * connection cnTPITMysql with MySqlCommand, and the two branches carry the same statements and
 * values. Each presumptive-income section with a positive amount becomes one
 * BusinessProfessionDetails row plus its turnover or vehicle detail rows, numbered by a running
 * counter. The balance-sheet figures then go to BussBSDetails through a DataTable loaded and
 * handed on via Connect. Shared module state in TPITRMod1 (the SQL text buffer strsql, the year
 * strAY and the connections) carries values between steps, so the order of assignments matters.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class clsSaveData
    {

        /// <summary>
        /// Rewrites the stored business data for assessee lnAssNo in the year held in
        /// TPITRMod1.strAY, taking every figure from the ITR-4 form rather than from parameters.
        /// ITRName selects the form, and only "4" has a case. Any other value, or null, still runs
        /// the initial deletes but inserts nothing. The connection in use is opened on demand and
        /// is not closed in this method.
        /// </summary>
        private void SaveBP2025(string ITRName, long lnAssNo)
        {
            // Deleting first makes a save replace, rather than add to, the
            // BusinessProfessionDetails rows for this assessee and year; without it a second save
            // would leave two copies of each section. Single quotes in the year are doubled so
            // they stay inside the SQL string literal, and a null year becomes ''.
            TPITRMod1.strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Clears, for the same assessee and year, the turnover rows that the section blocks
            // below insert into BookAccountDetails, quoting the year the same way.
            TPITRMod1.strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " + lnAssNo.ToString() + " And AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Running serial counter shared by the section blocks. Each block writes lnMaxRecord +
            // 1 as both the BusinessProfessionDetails.SrNo and the matching BussSrNo. The 44AD and
            // 44ADA blocks then bump it, while the 44AE block uses the current value without
            // bumping. With 44AD and 44ADA both filled, 44AD is saved as 1 and 44ADA as 2; with
            // only 44ADA filled it becomes 1.
            short lnMaxRecord = 0;
            // The SQL Server branch runs when blnIsMySql is false, and the else branch repeats the
            // same work against MySQL. A change to columns, fixed labels or rates has to be made
            // in both branches to keep the two databases alike.
            if (TPITRMod1.blnIsMySql == false)
            {
                // Null ITRName is folded into "" so the switch matches no case instead of failing.
                switch (ITRName ?? "")
                {
                    case "4":
                    {
                        // The form is reached through the My.MyProject.Forms default instance, so
                        // the values saved are whatever currently sits in that form's controls.
                        var withBlock = My.MyProject.Forms.frmITR4_25;
                        // Conversion.Val reads the leading number in the text and gives 0 for
                        // blank or non-numeric text. An empty, zero or negative 44AD total
                        // therefore skips both 44AD rows entirely.
                        if (Conversion.Val(withBlock.txtTotal44AD.Text) > 0)
                        {
                            // The 13 listed columns are bound to @ placeholders by name. Each
                            // placeholder needs an AddWithValue call with the same name below, and
                            // the order of those calls does not matter.
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            // The shared connection may have been left closed by other code, so it
                            // is opened only when its state is not Open; calling Open on an
                            // already open connection would throw.
                            if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                TPITRMod1.cnTPIT.Open();
                            // The command runs on the shared connection with no transaction. Each
                            // ExecuteNonQuery below takes effect as it runs, so an exception part
                            // way leaves the rows already written in place.
                            SqlCommand cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            // Serial number for this section row, passed as text; with the counter
                            // at 0 it is "1".
                            cnCmd.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Only row 0 of the nature-of-business grid is read. Column 1 supplies
                            // the name, nature and sub-sector fields and column 0 the code, and
                            // that same first row feeds every section below.
                            cnCmd.Parameters.AddWithValue("BusinessName", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            // Nature, profession code, book status and audit section are fixed
                            // strings for the 44AD row, not values taken from the form.
                            cnCmd.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                            cnCmd.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                            cnCmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmd.Parameters.AddWithValue("AuditSection", "44AD");
                            // NetProfitLoss is the 44AD total as typed on the form; it is not
                            // recomputed from the turnover figures here.
                            cnCmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txtTotal44AD.Text));
                            cnCmd.Parameters.AddWithValue("Business", "44AD Details");
                            cnCmd.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmd.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.ExecuteNonQuery();
                            // The turnover detail row is tied to the section row through BussSrNo.
                            // That value has to equal the SrNo just used, and both are built from
                            // the same lnMaxRecord + 1 before the counter moves.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";
                            if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                TPITRMod1.cnTPIT.Open();
                            // A fresh command gives this statement its own parameter set instead
                            // of carrying over the parameters of the section insert.
                            cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cnCmd.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                            cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Total turnover adds the two turnover boxes: 400000 through accounts
                            // and 600000 otherwise gives 1000000.
                            cnCmd.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(withBlock.txtGTOaccount.Text) + Conversion.Val(withBlock.txtGTOother.Text));
                            // Deemed profit is 8% of the non-account turnover. Math.Round takes it
                            // to the nearest whole number, with exact halves going to the even
                            // neighbour, so 600000 gives 48000. A zero or negative entry stores 0
                            // instead.
                            if (Conversion.Val(withBlock.txtGTOother.Text) > 0)
                            {
                                cnCmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(withBlock.txtGTOother.Text) * 0.08));
                            }
                            else
                            {
                                cnCmd.Parameters.AddWithValue("DeemedProfit", 0);
                            }

                            cnCmd.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(withBlock.txtTotal44AD.Text));
                            cnCmd.Parameters.AddWithValue("AccountGTO", Conversion.Val(withBlock.txtGTOaccount.Text));
                            // Account6per is 6% of the account turnover, rounded the same way, so
                            // 400000 gives 24000; a zero or negative entry stores 0.
                            if (Conversion.Val(withBlock.txtGTOaccount.Text) > 0)
                            {
                                cnCmd.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(withBlock.txtGTOaccount.Text) * 0.06));
                            }
                            else
                            {
                                cnCmd.Parameters.AddWithValue("Account6per", 0);
                            }

                            // The two amounts from the percentage boxes are stored as entered, not
                            // derived from the turnover values above.
                            cnCmd.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(withBlock.txtGTO6Per.Text));
                            cnCmd.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(withBlock.txtGTO8Per.Text));
                            cnCmd.ExecuteNonQuery();
                            // The counter moves only after both 44AD inserts have run, so the next
                            // section takes the following number.
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // The 44ADA block repeats the two-insert pattern with its own fixed labels
                        // and runs only when the 44ADA income is above 0.
                        if (Conversion.Val(withBlock.txt44ADA.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                TPITRMod1.cnTPIT.Open();
                            SqlCommand cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cnCmd.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmd.Parameters.AddWithValue("BusinessName", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            // Fixed labels mark this row as the 44ADA profession entry; the name
                            // and code still come from row 0 of the grid.
                            cnCmd.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                            cnCmd.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                            cnCmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmd.Parameters.AddWithValue("AuditSection", "44ADA");
                            cnCmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txt44ADA.Text));
                            cnCmd.Parameters.AddWithValue("Business", "44ADA Details");
                            cnCmd.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmd.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.ExecuteNonQuery();
                            // This detail insert names six columns only; the account-turnover and
                            // percentage columns filled by the 44AD block are not part of it.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";
                            if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                TPITRMod1.cnTPIT.Open();
                            cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cnCmd.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                            cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Turnover comes from the 44ADA gross receipts box alone.
                            cnCmd.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(withBlock.txtGTO44ADA.Text));
                            // Deemed profit is half of those receipts rounded to a whole number
                            // with even-midpoint rounding: 250000 gives 125000, and 5 gives 2.5,
                            // which rounds to 2. A blank box gives 0.
                            cnCmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(withBlock.txtGTO44ADA.Text) * 0.5));
                            // The 44ADA income is stored in the column named NetProfit44AD, the
                            // same column the 44AD block uses for its total.
                            cnCmd.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(withBlock.txt44ADA.Text));
                            cnCmd.ExecuteNonQuery();
                            // Advancing here gives the 44AE section, if present, the next serial.
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // The goods-carriage block writes one section row and then one
                        // BussGoodsCarriage row per counted row of the 44AE grid. It runs only
                        // when the 44AE income total is positive.
                        if (Conversion.Val(withBlock.txtPIncFrmHVehicles.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                TPITRMod1.cnTPIT.Open();
                            SqlCommand cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cnCmd.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                            cnCmd.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                            // BusinessName is stored empty for this section, while nature, code
                            // and sub-sector still come from row 0 of the nature-of-business grid.
                            cnCmd.Parameters.AddWithValue("BusinessName", "");
                            cnCmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmd.Parameters.AddWithValue("AuditSection", "44AE");
                            cnCmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txtPIncFrmHVehicles.Text));
                            cnCmd.Parameters.AddWithValue("Business", "44AE Details");
                            cnCmd.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmd.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmd.ExecuteNonQuery();
                            int VerticalRows;
                            // The loop runs once for each index from 0 up to NonEmptyRowCount - 1,
                            // in grid order; a count of 0 skips it, so only the section row is
                            // saved.
                            for (VerticalRows = 0; VerticalRows <= withBlock.spr44AE_Sheet1.NonEmptyRowCount - 1; VerticalRows++)
                            {
                                // Each vehicle row links back to the section row through BussSrNo.
                                // Because this block does not advance the counter, that value
                                // equals the SrNo used just above.
                                TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" + "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                                    TPITRMod1.cnTPIT.Open();
                                // A new command is built for each grid row so every row carries
                                // its own parameter values.
                                cnCmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                cnCmd.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                                cnCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cnCmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                cnCmd.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                                // Every grid row is saved as one heavy goods vehicle; the type and
                                // the count of 1 are fixed, not read from the grid.
                                cnCmd.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                cnCmd.Parameters.AddWithValue("NoCarriage", 1);
                                // Grid columns map in order: 0 description, 1 owned type, 2
                                // tonnage, 3 months, 4 income.
                                cnCmd.Parameters.AddWithValue("Desc44AE", withBlock.spr44AE_Sheet1.Cells[VerticalRows, 0].Text);
                                cnCmd.Parameters.AddWithValue("OwnedType", withBlock.spr44AE_Sheet1.Cells[VerticalRows, 1].Text);
                                // Cell values go through RuntimeHelpers.GetObjectValue, which
                                // returns a boxed copy for value types, and then through
                                // Conversion.Val. Text such as "12 tons" therefore yields 12.
                                cnCmd.Parameters.AddWithValue("NoofTon", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 2].Value)));
                                cnCmd.Parameters.AddWithValue("Months", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 3].Value)));
                                cnCmd.Parameters.AddWithValue("Income44AE", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 4].Value)));
                                // The same column 4 figure fills both Income44AE and
                                // Income44AEShown.
                                cnCmd.Parameters.AddWithValue("Income44AEShown", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 4].Value)));
                                cnCmd.ExecuteNonQuery();
                            }
                        }

                        // Second phase, the balance sheet. Existing BussBSDetails rows for this
                        // assessee and year are deleted first, so the table loaded next starts
                        // with none of them. lnAssNo is a long, so it enters the SQL text as plain
                        // numeric text.
                        TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ";
                        Connect.RunSql(TPITRMod1.strsql);
                        // After the delete, this SELECT returns an empty table that still has the
                        // BussBSDetails columns, which gives NewRow the schema for the rows built
                        // below. strsql must keep this SELECT text until the UpdateDataSet call at
                        // the end of the case, which receives it again.
                        TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ";
                        DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                        // The counter is reset for this phase, so the first balance-sheet row gets
                        // SrNo "0", the next "1", and so on, independent of the section numbers
                        // above.
                        lnMaxRecord = 0;
                        // Each row pairs one liability with one asset and is added only when at
                        // least one of its two amounts is non-zero. The non-short-circuit |
                        // evaluates both Val calls, which have no side effects, so it behaves like
                        // ||. A negative amount counts as present.
                        if (Conversion.Val(withBlock.txtFinPartner.Text) != 0 | Conversion.Val(withBlock.txtFinFixed.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            // Every balance-sheet row carries the constant 1 in BPSrNo, not any of
                            // the serials given to the section rows.
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Partners/ Members own Capital";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinPartner.Text);
                            dr["AssDescriptions"] = "Fixed Assets";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinFixed.Text);
                            // Rows are only added to the in-memory DataTable here; the whole table
                            // is passed on in one call at the end of the case.
                            dt.Rows.Add(dr);
                            // The counter moves only when a row was added, so skipped pairs leave
                            // no gap: if only the second and fourth pairs have amounts, they get
                            // SrNo "0" and "1".
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Secured loans are paired with inventories; a blank or 0 in both boxes
                        // adds no row.
                        if (Conversion.Val(withBlock.txtFinSecured.Text) != 0 | Conversion.Val(withBlock.txtFinInventory.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Secured Loans";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinSecured.Text);
                            dr["AssDescriptions"] = "Inventories";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinInventory.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Unsecured loans are paired with sundry debtors under the same
                        // either-non-zero rule.
                        if (Conversion.Val(withBlock.txtFinUnsecured.Text) != 0 | Conversion.Val(withBlock.txtFinDebtors.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Unsecured Loans";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinUnsecured.Text);
                            dr["AssDescriptions"] = "Sundry Debtors";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinDebtors.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Advances sit on the liability side of this row and bank balances on the
                        // asset side; either one being non-zero is enough.
                        if (Conversion.Val(withBlock.txtFinAdvance.Text) != 0 | Conversion.Val(withBlock.txtFinBankBalance.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Advances";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinAdvance.Text);
                            dr["AssDescriptions"] = "Balance with Banks";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinBankBalance.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Sundry creditors are paired with cash in hand.
                        if (Conversion.Val(withBlock.txtFinSundryCre.Text) != 0 | Conversion.Val(withBlock.txtFinCash.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Sundry Creditors";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinSundryCre.Text);
                            dr["AssDescriptions"] = "Cash-in-Hand";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinCash.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Other liabilities are paired with loans and advances.
                        if (Conversion.Val(withBlock.txtFinLia.Text) != 0 | Conversion.Val(withBlock.txtFinLoans.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Other Liabilities";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinLia.Text);
                            dr["AssDescriptions"] = "Loans and Advances";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinLoans.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // This last row depends on the other-assets box alone, unlike the paired
                        // rows above.
                        if (Conversion.Val(withBlock.txtFinOtherAsset.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Other Assets";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinOtherAsset.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Hands the table, holding only the rows added above, to
                        // Connect.UpdateDataSet together with the SELECT text it was loaded from.
                        // If no amount was entered, the table passed is empty.
                        Connect.UpdateDataSet(TPITRMod1.strsql, dt);
                        break;
                    }
                }
            }
            else
            {
                // A MySqlCommand is created up front and then replaced by a new one for each
                // statement below.
                MySqlCommand cnCmdmysql = new MySqlCommand();
                // Same switch as the SQL Server branch: only "4" has work, and null is folded into
                // "".
                switch (ITRName ?? "")
                {
                    case "4":
                    {
                        // Reads the same default ITR-4 form instance as the other branch.
                        var withBlock = My.MyProject.Forms.frmITR4_25;
                        // Mirrors the SQL Server 44AD block over cnTPITMysql: a positive 44AD
                        // total produces one section row and one turnover row.
                        if (Conversion.Val(withBlock.txtTotal44AD.Text) > 0)
                        {
                            // The same @ placeholders are used, bound by the names passed to
                            // AddWithValue on the MySQL command.
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            // The MySQL connection is opened on demand in the same way and is not
                            // closed in this method.
                            if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                TPITRMod1.cnTPITMysql.Open();
                            cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            // First inserted section gets "1", as in the SQL Server branch.
                            cnCmdmysql.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmdmysql.Parameters.AddWithValue("BusinessName", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                            cnCmdmysql.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                            cnCmdmysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmdmysql.Parameters.AddWithValue("AuditSection", "44AD");
                            cnCmdmysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txtTotal44AD.Text));
                            cnCmdmysql.Parameters.AddWithValue("Business", "44AD Details");
                            cnCmdmysql.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.ExecuteNonQuery();
                            // The MySQL turnover row is linked to its section row through
                            // BussSrNo, built from the same counter value.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";
                            if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                TPITRMod1.cnTPITMysql.Open();
                            cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cnCmdmysql.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                            cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmdmysql.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(withBlock.txtGTOaccount.Text) + Conversion.Val(withBlock.txtGTOother.Text));
                            // Eight percent of non-account turnover, rounded with even midpoints:
                            // 250000 gives 20000; a zero or negative entry stores 0.
                            if (Conversion.Val(withBlock.txtGTOother.Text) > 0)
                            {
                                cnCmdmysql.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(withBlock.txtGTOother.Text) * 0.08));
                            }
                            else
                            {
                                cnCmdmysql.Parameters.AddWithValue("DeemedProfit", 0);
                            }

                            cnCmdmysql.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(withBlock.txtTotal44AD.Text));
                            cnCmdmysql.Parameters.AddWithValue("AccountGTO", Conversion.Val(withBlock.txtGTOaccount.Text));
                            // Six percent of account turnover: 150000 gives 9000; otherwise 0.
                            if (Conversion.Val(withBlock.txtGTOaccount.Text) > 0)
                            {
                                cnCmdmysql.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(withBlock.txtGTOaccount.Text) * 0.06));
                            }
                            else
                            {
                                cnCmdmysql.Parameters.AddWithValue("Account6per", 0);
                            }

                            cnCmdmysql.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(withBlock.txtGTO6Per.Text));
                            cnCmdmysql.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(withBlock.txtGTO8Per.Text));
                            cnCmdmysql.ExecuteNonQuery();
                            // The counter advances after both inserts, as in the other branch.
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // MySQL copy of the 44ADA block, run only when the 44ADA income is above
                        // 0.
                        if (Conversion.Val(withBlock.txt44ADA.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                TPITRMod1.cnTPITMysql.Open();
                            cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cnCmdmysql.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmdmysql.Parameters.AddWithValue("BusinessName", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                            cnCmdmysql.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                            cnCmdmysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmdmysql.Parameters.AddWithValue("AuditSection", "44ADA");
                            cnCmdmysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txt44ADA.Text));
                            cnCmdmysql.Parameters.AddWithValue("Business", "44ADA Details");
                            cnCmdmysql.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.ExecuteNonQuery();
                            // As in the SQL Server branch, only six columns are written for the
                            // 44ADA turnover row.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";
                            if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                TPITRMod1.cnTPITMysql.Open();
                            cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cnCmdmysql.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                            cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmdmysql.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(withBlock.txtGTO44ADA.Text));
                            // Half of the receipts, rounded: 90000 gives 45000 and 3 gives 1.5,
                            // which rounds to 2.
                            cnCmdmysql.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(withBlock.txtGTO44ADA.Text) * 0.5));
                            cnCmdmysql.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(withBlock.txt44ADA.Text));
                            cnCmdmysql.ExecuteNonQuery();
                            // Moves the counter on so a following 44AE section takes the next
                            // serial.
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // MySQL copy of the goods-carriage block: one section row, then one
                        // vehicle row per counted grid row.
                        if (Conversion.Val(withBlock.txtPIncFrmHVehicles.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                TPITRMod1.cnTPITMysql.Open();
                            cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cnCmdmysql.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                            cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cnCmdmysql.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                            cnCmdmysql.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                            // Business name left empty here too, while the code and nature still
                            // come from grid row 0.
                            cnCmdmysql.Parameters.AddWithValue("BusinessName", "");
                            cnCmdmysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cnCmdmysql.Parameters.AddWithValue("AuditSection", "44AE");
                            cnCmdmysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(withBlock.txtPIncFrmHVehicles.Text));
                            cnCmdmysql.Parameters.AddWithValue("Business", "44AE Details");
                            cnCmdmysql.Parameters.AddWithValue("BusinessNature", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusinessCode", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cnCmdmysql.Parameters.AddWithValue("BusSubSector", withBlock.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cnCmdmysql.ExecuteNonQuery();
                            int VerticalRows;
                            // Iterates grid rows 0 to NonEmptyRowCount - 1; a count of 0 writes no
                            // vehicle rows.
                            for (VerticalRows = 0; VerticalRows <= withBlock.spr44AE_Sheet1.NonEmptyRowCount - 1; VerticalRows++)
                            {
                                TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" + "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                                    TPITRMod1.cnTPITMysql.Open();
                                // New MySqlCommand per grid row so parameters do not accumulate
                                // across rows.
                                cnCmdmysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cnCmdmysql.Parameters.AddWithValue("SrNo", (lnMaxRecord + 1).ToString());
                                cnCmdmysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cnCmdmysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                cnCmdmysql.Parameters.AddWithValue("BussSrNo", (lnMaxRecord + 1).ToString());
                                // Fixed type and count of 1 for every saved vehicle row.
                                cnCmdmysql.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                cnCmdmysql.Parameters.AddWithValue("NoCarriage", 1);
                                // Same column mapping: 0 description, 1 owned type, 2 tonnage, 3
                                // months, 4 income.
                                cnCmdmysql.Parameters.AddWithValue("Desc44AE", withBlock.spr44AE_Sheet1.Cells[VerticalRows, 0].Text);
                                cnCmdmysql.Parameters.AddWithValue("OwnedType", withBlock.spr44AE_Sheet1.Cells[VerticalRows, 1].Text);
                                cnCmdmysql.Parameters.AddWithValue("NoofTon", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 2].Value)));
                                cnCmdmysql.Parameters.AddWithValue("Months", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 3].Value)));
                                cnCmdmysql.Parameters.AddWithValue("Income44AE", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 4].Value)));
                                // Column 4 again fills both income columns.
                                cnCmdmysql.Parameters.AddWithValue("Income44AEShown", Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.spr44AE_Sheet1.Cells[VerticalRows, 4].Value)));
                                cnCmdmysql.ExecuteNonQuery();
                            }
                        }

                        // As in the other branch, the balance-sheet phase goes through the Connect
                        // helpers rather than cnTPITMysql directly, deleting this assessee's rows
                        // for the year first.
                        TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ";
                        Connect.RunSql(TPITRMod1.strsql);
                        // Returns an empty table with the BussBSDetails columns; strsql must still
                        // hold this text when UpdateDataSet is called.
                        TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ";
                        DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                        // Restarts numbering at 0 for balance-sheet rows.
                        lnMaxRecord = 0;
                        // Adds the capital and fixed-assets row when either amount is non-zero.
                        if (Conversion.Val(withBlock.txtFinPartner.Text) != 0 | Conversion.Val(withBlock.txtFinFixed.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            // Constant BPSrNo of 1, as in the SQL Server branch.
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Partners/ Members own Capital";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinPartner.Text);
                            dr["AssDescriptions"] = "Fixed Assets";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinFixed.Text);
                            dt.Rows.Add(dr);
                            // Advances only when a row was added.
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Secured loans and inventories row, same rule.
                        if (Conversion.Val(withBlock.txtFinSecured.Text) != 0 | Conversion.Val(withBlock.txtFinInventory.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Secured Loans";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinSecured.Text);
                            dr["AssDescriptions"] = "Inventories";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinInventory.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Unsecured loans and sundry debtors row.
                        if (Conversion.Val(withBlock.txtFinUnsecured.Text) != 0 | Conversion.Val(withBlock.txtFinDebtors.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Unsecured Loans";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinUnsecured.Text);
                            dr["AssDescriptions"] = "Sundry Debtors";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinDebtors.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Advances and bank balances row.
                        if (Conversion.Val(withBlock.txtFinAdvance.Text) != 0 | Conversion.Val(withBlock.txtFinBankBalance.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Advances";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinAdvance.Text);
                            dr["AssDescriptions"] = "Balance with Banks";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinBankBalance.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Sundry creditors and cash-in-hand row.
                        if (Conversion.Val(withBlock.txtFinSundryCre.Text) != 0 | Conversion.Val(withBlock.txtFinCash.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Sundry Creditors";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinSundryCre.Text);
                            dr["AssDescriptions"] = "Cash-in-Hand";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinCash.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Other liabilities and loans-and-advances row.
                        if (Conversion.Val(withBlock.txtFinLia.Text) != 0 | Conversion.Val(withBlock.txtFinLoans.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Other Liabilities";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinLia.Text);
                            dr["AssDescriptions"] = "Loans and Advances";
                            dr["AssAmount"] = Conversion.Val(withBlock.txtFinLoans.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Single-box row for other assets.
                        if (Conversion.Val(withBlock.txtFinOtherAsset.Text) != 0)
                        {
                            var dr = dt.NewRow();
                            dr["SrNo"] = lnMaxRecord.ToString();
                            dr["AssesseeNo"] = lnAssNo.ToString();
                            dr["AY"] = TPITRMod1.strAY;
                            dr["BPSrNo"] = 1;
                            dr["LiaDescriptions"] = "Other Assets";
                            dr["LiaAmount"] = Conversion.Val(withBlock.txtFinOtherAsset.Text);
                            dt.Rows.Add(dr);
                            lnMaxRecord = (short)(lnMaxRecord + 1);
                        }

                        // Passes the built table and its SELECT text to Connect.UpdateDataSet,
                        // just as the SQL Server branch does.
                        Connect.UpdateDataSet(TPITRMod1.strsql, dt);
                        break;
                    }
                }
            }
        }
    }
}
