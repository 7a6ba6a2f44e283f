/*
 * Writes the business-income part of a return from open form controls into the database for one
 * assessee and one assessment year. It first deletes that assessee's existing business and
 * book-of-account rows for the year. It then inserts fresh rows, depending on whether the form
 * type is "4" or "3", using parameterized commands on a connection that stays open between calls.
 * A global flag chooses between SQL Server and MySQL, and the two branches hold the same steps.
 * For "4" it writes business rows, the linked turnover rows, vehicle rows and balance-sheet rows
 * built in a DataTable; for "3" it writes one business row.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Replaces the stored business and profession data for lnAssNo in the year held in
        /// TPITRMod1.strAY, reading every value from the frmITR4_24 or frmITR3_24 form instances.
        /// ITRName selects the form: "4" or "3". Any other value matches neither switch case, so
        /// only the opening deletes run and nothing is inserted. The forms' controls must already
        /// hold the values to save, because nothing is passed in besides the form type and the
        /// assessee number. No transaction wraps the statements, so an exception partway through
        /// leaves the deletes and any earlier inserts in place.
        /// </summary>
        private void SaveBP2024(string ITRName, long lnAssNo)
        {
            // Existing rows are deleted before anything is inserted, so saving the same assessee
            // and year twice does not stack a second set of business rows on the first. Both
            // tables are keyed here by AssesseeNo and the global AY string, which must be set
            // before this call or the wrong year is cleared.
            TPITRMod1.strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            TPITRMod1.strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Running count of the business rows inserted so far. Each business insert uses sNo +
            // 1 as its number, and its BookAccountDetails row reuses that same value as BussSrNo,
            // which links the two rows. For example, if only the 44ADA and 44AE amounts are
            // positive, the 44ADA row gets 1 and the 44AE row gets 2.
            short sNo = 0;

            // The flag picks the database library and connection: cnTPIT with SqlCommand here, or
            // cnTPITMysql with MySqlCommand in the else branch. A change to one branch must be
            // made in the other as well, or the two databases will store different rows for the
            // same form.
            if (!TPITRMod1.blnIsMySql)
            {
                // A new command object is created and assigned to this variable for each
                // statement, so parameters from one insert never carry over into the next.
                SqlCommand cmd;
                switch (ITRName)
                {
                    // For form "4" there are up to three business rows, always in the order 44AD,
                    // 44ADA, 44AE. A scheme gets a row only when its amount box is positive, so
                    // the numbers assigned depend on which schemes are present. The balance-sheet
                    // rows after them are rebuilt in every case.
                    case "4":
                        // Conversion.Val reads the leading number of the text and returns 0 for an
                        // empty or non-numeric box, so a blank or negative 44AD total skips both
                        // the business row and its turnover row.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            // The connection is opened only if it is not already open, and it is
                            // left open afterwards. Each later insert in this method therefore
                            // finds it ready and skips the Open call.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                TPITRMod1.cnTPIT.Open();
                            cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            // The serial number is passed as a string even though sNo is numeric;
                            // the database converts it on insert. Before any increment it is 1.
                            cmd.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Row 0 of the nature-of-business grid supplies the text. Column 1 is
                            // written to BusinessName, BusinessNature and BusSubSector, and column
                            // 0 to BusinessCode. Only the first grid row is read, so any further
                            // rows in that grid are not saved here.
                            cmd.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            // Fixed labels rather than form input. This 44AD row is always
                            // recorded as retail trading with books not maintained, whatever the
                            // grid holds.
                            cmd.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                            cmd.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                            cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmd.Parameters.AddWithValue("AuditSection", "44AD");
                            cmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text));
                            cmd.Parameters.AddWithValue("Business", "44AD Details");
                            cmd.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmd.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.ExecuteNonQuery();

                            // The turnover row for the 44AD business. Its BussSrNo is taken from
                            // sNo + 1 before the increment at the end of this block, so it matches
                            // the SrNo of the business row just inserted.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" +
                                               "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                TPITRMod1.cnTPIT.Open();
                            cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Total turnover is the sum of the two turnover boxes. For example,
                            // 100000 in txtGTOaccount and 250000 in txtGTOother store 350000.
                            cmd.Parameters.AddWithValue("TotaLTurnover", (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) + Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text)));
                            // Deemed profit is 8% of the "other" turnover, rounded to a whole
                            // number. For example, 250000 gives 20000. A zero, negative or blank
                            // value stores 0 instead of a negative profit.
                            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text) > 0)
                                cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text) * 0.08));
                            else
                                cmd.Parameters.AddWithValue("DeemedProfit", 0);
                            // The net profit stored here is the user's 44AD total, not the sum of
                            // the two deemed percentages. The two can therefore differ.
                            cmd.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text));
                            cmd.Parameters.AddWithValue("AccountGTO", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text));
                            // Six percent of the account turnover, rounded. For example, 100000
                            // gives 6000. As with the 8% figure, a zero or negative value stores
                            // 0.
                            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) > 0)
                                cmd.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) * 0.06));
                            else
                                cmd.Parameters.AddWithValue("Account6per", 0);
                            // These two boxes are saved exactly as entered, without being
                            // recomputed from the turnover figures.
                            cmd.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO6Per.Text));
                            cmd.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO8Per.Text));
                            cmd.ExecuteNonQuery();
                            // The increment comes after both inserts, so the business row and the
                            // turnover row share one number and the next business gets the next
                            // number.
                            sNo += 1;
                        }

                        // The 44ADA business row, written only when its profit box is positive. If
                        // the 44AD block ran, it gets SrNo 2; otherwise it gets 1.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                TPITRMod1.cnTPIT.Open();
                            cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmd.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            // Fixed labels again: a 44ADA row is always saved as "Other Profession
                            // (Specify)" with books not maintained. BusinessName and code still
                            // come from row 0 of the nature-of-business grid.
                            cmd.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                            cmd.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                            cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmd.Parameters.AddWithValue("AuditSection", "44ADA");
                            cmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text));
                            cmd.Parameters.AddWithValue("Business", "44ADA Details");
                            cmd.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmd.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.ExecuteNonQuery();

                            // This turnover row fills only six columns. The 6% and 8% fields used
                            // for 44AD are left to whatever default the table gives them.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" +
                                               "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                TPITRMod1.cnTPIT.Open();
                            cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmd.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO44ADA.Text));
                            // Deemed profit here is half the 44ADA receipts. Math.Round with no
                            // mode rounds a .5 value to the nearest even number, so receipts of 5
                            // store 2 and receipts of 7 store 4. Unlike the 44AD case, a negative
                            // receipt is not replaced by 0.
                            cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO44ADA.Text) * 0.5));
                            cmd.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text));
                            cmd.ExecuteNonQuery();
                            // The increment comes after both inserts, so a following 44AE row gets
                            // the next serial number.
                            sNo += 1;
                        }

                        // The 44AE goods-carriage business row, written only when the
                        // heavy-vehicle income box is positive. Its vehicle rows are written in
                        // the loop below.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtPIncFrmHVehicles.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                TPITRMod1.cnTPIT.Open();
                            cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                            cmd.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                            // A 44AE row is stored with an empty business name. BusinessNature,
                            // BusinessCode and BusSubSector still come from the first
                            // nature-of-business grid row.
                            cmd.Parameters.AddWithValue("BusinessName", "");
                            cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmd.Parameters.AddWithValue("AuditSection", "44AE");
                            cmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtPIncFrmHVehicles.Text));
                            cmd.Parameters.AddWithValue("Business", "44AE Details");
                            cmd.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmd.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmd.ExecuteNonQuery();

                            // One BussGoodsCarriage row is inserted for each grid row from 0 up to
                            // NonEmptyRowCount - 1. A grid with no filled rows inserts none, even
                            // when the income box is positive.
                            for (int j = 0; j <= ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.NonEmptyRowCount - 1; j++)
                            {
                                TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" +
                                                   "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    TPITRMod1.cnTPIT.Open();
                                cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                cmd.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // sNo is not incremented in this block, so every vehicle row
                                // carries the SrNo of the 44AE business row as its BussSrNo. For
                                // example, if 44AD and 44ADA both have rows, sNo is 2 and all
                                // vehicles are linked to business 3.
                                cmd.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                                // Each grid row is saved as one heavy goods vehicle. The type and
                                // the count of 1 are fixed, not read from the grid.
                                cmd.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                cmd.Parameters.AddWithValue("NoCarriage", 1);
                                // Column map of the vehicle grid: 0 description, 1 ownership, 2
                                // tonnage, 3 months, 4 income. Columns 0 and 1 are read as display
                                // text. The numeric columns are read as cell values through Val,
                                // so an empty cell stores 0.
                                cmd.Parameters.AddWithValue("Desc44AE", ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 0].Text);
                                cmd.Parameters.AddWithValue("OwnedType", ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 1].Text);
                                cmd.Parameters.AddWithValue("NoofTon", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 2].Value));
                                cmd.Parameters.AddWithValue("Months", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 3].Value));
                                // Column 4 feeds both income fields, so the income computed and
                                // the income shown are always stored equal.
                                cmd.Parameters.AddWithValue("Income44AE", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 4].Value));
                                cmd.Parameters.AddWithValue("Income44AEShown", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 4].Value));
                                cmd.ExecuteNonQuery();
                            }
                        }

                        // The balance-sheet rows are replaced only for form "4". This step is
                        // inside the case, so saving form "3" leaves BussBSDetails unchanged.
                        TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                        Connect.RunSql(TPITRMod1.strsql);

                        // After the delete, this select returns no rows but gives the DataTable
                        // its column layout, so new rows can be added to it. strsql must still
                        // hold this select text when it is passed to UpdateDataSet at the end of
                        // the case.
                        TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                        DataTable DT = Connect.GetTable(TPITRMod1.strsql);
                        // The balance-sheet numbering restarts from 0, unlike the business rows,
                        // which start from 1. Rows are numbered only when written. For example, if
                        // only the first and third pairs have values, they get SrNo 0 and 1.
                        sNo = 0;

                        // Each row pairs one liability with one asset, and it is written when
                        // either amount is non-zero. The other side is then stored as 0, because
                        // Val of a blank box is 0. Negative amounts also count as non-zero.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinPartner.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinFixed.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            // BPSrNo is always 1, tying every balance-sheet row to the first
                            // business, whichever scheme that turned out to be.
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Partners/ Members own Capital";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinPartner.Text);
                            newRow["AssDescriptions"] = "Fixed Assets";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinFixed.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Second pair: secured loans against inventories. The rule for writing the
                        // row is the same as for the first pair.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSecured.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinInventory.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Secured Loans";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSecured.Text);
                            newRow["AssDescriptions"] = "Inventories";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinInventory.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Third pair: unsecured loans against sundry debtors.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinUnsecured.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinDebtors.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Unsecured Loans";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinUnsecured.Text);
                            newRow["AssDescriptions"] = "Sundry Debtors";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinDebtors.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Fourth pair: advances against bank balances.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinAdvance.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinBankBalance.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Advances";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinAdvance.Text);
                            newRow["AssDescriptions"] = "Balance with Banks";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinBankBalance.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Fifth pair: sundry creditors against cash in hand.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSundryCre.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinCash.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Sundry Creditors";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSundryCre.Text);
                            newRow["AssDescriptions"] = "Cash-in-Hand";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinCash.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Sixth pair: other liabilities against loans and advances.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLia.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLoans.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Other Liabilities";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLia.Text);
                            newRow["AssDescriptions"] = "Loans and Advances";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLoans.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // This is the only balance-sheet row with a single amount. It fills the
                        // liability-side description and amount columns and leaves AssDescriptions
                        // and AssAmount unset, so they stay null or take the table's default.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinOtherAsset.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Other Assets";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinOtherAsset.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // The rows added above exist only in memory until this call. The select
                        // text and the table are passed to Connect.UpdateDataSet, so no
                        // balance-sheet row reaches the database if the method exits before this
                        // point.
                        Connect.UpdateDataSet(TPITRMod1.strsql, DT);
                        break;

                    // Form "3" always inserts exactly one business row, numbered 1, without
                    // checking any amount. Its BusinessName and code come from row 0 of
                    // frmITR3_24's business-activity grid.
                    case "3":
                        TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                           "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            TPITRMod1.cnTPIT.Open();
                        cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                        cmd.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                        cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        cmd.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        cmd.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)");
                        cmd.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)");
                        cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                        // For this form the audit section is always "NA" and books are always
                        // recorded as not maintained.
                        cmd.Parameters.AddWithValue("AuditSection", "NA");
                        // Net profit is the value in row 1, column 5 of the business-profession
                        // schedule grid.
                        cmd.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[1, 5].Value));
                        // The Business label comes from the first positive value among rows 85, 86
                        // and 87 of column 5, checked in that order. For example, row 85 at 0 and
                        // row 86 at 500 give "44ADA Details". If none is positive, the label is
                        // "Add / Less".
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[85, 5].Value) > 0)
                            cmd.Parameters.AddWithValue("Business", "44AD Details");
                        else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[86, 5].Value) > 0)
                            cmd.Parameters.AddWithValue("Business", "44ADA Details");
                        else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[87, 5].Value) > 0)
                        {
                            cmd.Parameters.AddWithValue("Business", "44AE Details");
                            cmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                        }
                        else
                            cmd.Parameters.AddWithValue("Business", "Add / Less");
                        // As for form "4", column 1 of the first grid row fills both
                        // BusinessNature and BusSubSector, and column 0 gives the code.
                        cmd.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        cmd.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 0].Text);
                        cmd.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        cmd.ExecuteNonQuery();
                        break;
                }
            }
            else
            {
                // The MySQL branch repeats the SQL Server steps using cnTPITMysql. This first
                // command object is replaced before any use, because each insert creates its own
                // command.
                MySqlCommand cmdMysql = new MySqlCommand();
                switch (ITRName)
                {
                    case "4":
                        // Same rule as the SQL Server branch: the 44AD business row and its
                        // turnover row are written only when the 44AD total is positive.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            // The MySQL connection is opened only when it is not already open, and
                            // it is left open for the later inserts in this method.
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                TPITRMod1.cnTPITMysql.Open();
                            cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cmdMysql.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmdMysql.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                            cmdMysql.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                            cmdMysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmdMysql.Parameters.AddWithValue("AuditSection", "44AD");
                            cmdMysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text));
                            cmdMysql.Parameters.AddWithValue("Business", "44AD Details");
                            cmdMysql.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmdMysql.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.ExecuteNonQuery();

                            // The 44AD turnover row on MySQL. It links to the business row just
                            // inserted through the same sNo + 1 value.
                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" +
                                               "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                TPITRMod1.cnTPITMysql.Open();
                            cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cmdMysql.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                            cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmdMysql.Parameters.AddWithValue("TotaLTurnover", (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) + Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text)));
                            // Eight percent of the other turnover, rounded half to even, or 0 when
                            // that turnover is not positive. For example, 250000 gives 20000.
                            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text) > 0)
                                cmdMysql.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOother.Text) * 0.08));
                            else
                                cmdMysql.Parameters.AddWithValue("DeemedProfit", 0);
                            cmdMysql.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtTotal44AD.Text));
                            cmdMysql.Parameters.AddWithValue("AccountGTO", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text));
                            // Six percent of the account turnover, or 0 when it is not positive.
                            // For example, 100000 gives 6000.
                            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) > 0)
                                cmdMysql.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTOaccount.Text) * 0.06));
                            else
                                cmdMysql.Parameters.AddWithValue("Account6per", 0);
                            cmdMysql.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO6Per.Text));
                            cmdMysql.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO8Per.Text));
                            cmdMysql.ExecuteNonQuery();
                            // The increment comes after both 44AD inserts, so they share one
                            // serial number.
                            sNo += 1;
                        }

                        // The 44ADA rows on MySQL, written only when the profit box is positive.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                TPITRMod1.cnTPITMysql.Open();
                            cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cmdMysql.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmdMysql.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                            cmdMysql.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                            cmdMysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmdMysql.Parameters.AddWithValue("AuditSection", "44ADA");
                            cmdMysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text));
                            cmdMysql.Parameters.AddWithValue("Business", "44ADA Details");
                            cmdMysql.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmdMysql.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.ExecuteNonQuery();

                            TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" +
                                               "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                TPITRMod1.cnTPITMysql.Open();
                            cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cmdMysql.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                            cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmdMysql.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO44ADA.Text));
                            // Half the receipts, rounded half to even. For example, 5 gives 2 and
                            // 7 gives 4.
                            cmdMysql.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtGTO44ADA.Text) * 0.5));
                            cmdMysql.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txt44ADA.Text));
                            cmdMysql.ExecuteNonQuery();
                            // Moves the count on so a following 44AE business gets the next
                            // number.
                            sNo += 1;
                        }

                        // The 44AE business row on MySQL and its vehicle rows, written only when
                        // the heavy-vehicle income is positive.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtPIncFrmHVehicles.Text) > 0)
                        {
                            TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                               "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                TPITRMod1.cnTPITMysql.Open();
                            cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            cmdMysql.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                            cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                            cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            cmdMysql.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                            cmdMysql.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                            cmdMysql.Parameters.AddWithValue("BusinessName", "");
                            cmdMysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                            cmdMysql.Parameters.AddWithValue("AuditSection", "44AE");
                            cmdMysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtPIncFrmHVehicles.Text));
                            cmdMysql.Parameters.AddWithValue("Business", "44AE Details");
                            cmdMysql.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                            cmdMysql.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR4_24.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                            cmdMysql.ExecuteNonQuery();

                            // One vehicle row for each grid row below NonEmptyRowCount. Every
                            // vehicle row shares the 44AE business number, because sNo does not
                            // change inside the loop.
                            for (int j = 0; j <= ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.NonEmptyRowCount - 1; j++)
                            {
                                TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" +
                                                   "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    TPITRMod1.cnTPITMysql.Open();
                                cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmdMysql.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                                cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                cmdMysql.Parameters.AddWithValue("BussSrNo", (sNo + 1).ToString());
                                cmdMysql.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                cmdMysql.Parameters.AddWithValue("NoCarriage", 1);
                                cmdMysql.Parameters.AddWithValue("Desc44AE", ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 0].Text);
                                cmdMysql.Parameters.AddWithValue("OwnedType", ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 1].Text);
                                // Tonnage, months and income are read as cell values through Val,
                                // so an empty cell stores 0. Column 4 fills both income fields.
                                cmdMysql.Parameters.AddWithValue("NoofTon", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 2].Value));
                                cmdMysql.Parameters.AddWithValue("Months", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 3].Value));
                                cmdMysql.Parameters.AddWithValue("Income44AE", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 4].Value));
                                cmdMysql.Parameters.AddWithValue("Income44AEShown", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.spr44AE_Sheet1.Cells[j, 4].Value));
                                cmdMysql.ExecuteNonQuery();
                            }
                        }

                        // Balance-sheet rows are cleared and rebuilt on every form "4" save, even
                        // when every amount is zero, in which case the table ends up empty.
                        TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                        Connect.RunSql(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                        // Empty result with the table's column layout. The select text stays in
                        // strsql for the UpdateDataSet call at the end of this case.
                        DataTable DT = Connect.GetTable(TPITRMod1.strsql);
                        // The balance-sheet numbering restarts at 0, separate from the business
                        // numbering.
                        sNo = 0;

                        // Same pairing rule as the SQL Server branch: a row is written when either
                        // of its two amounts is non-zero.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinPartner.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinFixed.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Partners/ Members own Capital";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinPartner.Text);
                            newRow["AssDescriptions"] = "Fixed Assets";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinFixed.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSecured.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinInventory.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Secured Loans";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSecured.Text);
                            newRow["AssDescriptions"] = "Inventories";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinInventory.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinUnsecured.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinDebtors.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Unsecured Loans";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinUnsecured.Text);
                            newRow["AssDescriptions"] = "Sundry Debtors";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinDebtors.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinAdvance.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinBankBalance.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Advances";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinAdvance.Text);
                            newRow["AssDescriptions"] = "Balance with Banks";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinBankBalance.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSundryCre.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinCash.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Sundry Creditors";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinSundryCre.Text);
                            newRow["AssDescriptions"] = "Cash-in-Hand";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinCash.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLia.Text) != 0 || Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLoans.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Other Liabilities";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLia.Text);
                            newRow["AssDescriptions"] = "Loans and Advances";
                            newRow["AssAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinLoans.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Single-amount row, stored in the liability-side columns as in the SQL
                        // Server branch.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinOtherAsset.Text) != 0)
                        {
                            DataRow newRow = DT.NewRow();
                            newRow["SrNo"] = sNo.ToString();
                            newRow["AssesseeNo"] = lnAssNo.ToString();
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["BPSrNo"] = 1;
                            newRow["LiaDescriptions"] = "Other Assets";
                            newRow["LiaAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtFinOtherAsset.Text);
                            DT.Rows.Add(newRow);
                            sNo += 1;
                        }
                        // Saves the rows built above through the same select text and DataTable.
                        Connect.UpdateDataSet(TPITRMod1.strsql, DT);
                        break;

                    // Form "3" on MySQL: one unconditional business row numbered 1.
                    case "3":
                        TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" +
                                           "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                            TPITRMod1.cnTPITMysql.Open();
                        cmdMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        cmdMysql.Parameters.AddWithValue("SrNo", (sNo + 1).ToString());
                        cmdMysql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                        cmdMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        cmdMysql.Parameters.AddWithValue("BusinessName", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        cmdMysql.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)");
                        cmdMysql.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)");
                        cmdMysql.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                        cmdMysql.Parameters.AddWithValue("AuditSection", "NA");
                        cmdMysql.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[1, 5].Value));
                        // This branch checks only rows 85 and 86 of column 5. A positive value in
                        // row 87 alone therefore gives "Add / Less" here, not "44AE Details".
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[85, 5].Value) > 0)
                            cmdMysql.Parameters.AddWithValue("Business", "44AD Details");
                        else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprSchBP_Sheet1.Cells[86, 5].Value) > 0)
                            cmdMysql.Parameters.AddWithValue("Business", "44ADA Details");
                        else
                            cmdMysql.Parameters.AddWithValue("Business", "Add / Less");
                        cmdMysql.Parameters.AddWithValue("BusinessNature", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        cmdMysql.Parameters.AddWithValue("BusinessCode", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 0].Text);
                        cmdMysql.Parameters.AddWithValue("BusSubSector", ElveTra.My.MyProject.Forms.frmITR3_24.sprBusinessActivity_Sheet1.Cells[0, 1].Text);
                        // Nothing further is written for form "3": no turnover, vehicle or
                        // balance-sheet rows.
                        cmdMysql.ExecuteNonQuery();
                        break;
                }
            }
        }
    }
}
