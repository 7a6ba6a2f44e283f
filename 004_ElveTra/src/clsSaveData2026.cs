/*
 * Saves the business and profession schedule of an ITR-4 return from the frmITR4_26 form into
 * database tables, for one assessee and assessment year. SaveBP2026 first deletes the old
 * BusinessProfessionDetails and BookAccountDetails rows for lnAssNo and TPITRMod1.strAY. When
 * ITRName is "4", it inserts one business row for each presumptive section (44AD, 44ADA, 44AE)
 * whose income box is positive, along with its companion book-account or vehicle rows. It then
 * rebuilds BussBSDetails from the balance sheet boxes through a DataTable that
 * Connect.UpdateDataSet writes back. TPITRMod1.blnIsMySql picks one of two parallel branches, and
 * both branches share TPITRMod1.strsql and the row counter lnC.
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
        /// Returns nothing; its result is the set of rows it leaves in the database. Every delete
        /// and insert is keyed by lnAssNo and TPITRMod1.strAY, so strAY must already hold the year
        /// being saved. No transaction is opened in this method. Each statement runs on its own as
        /// it is reached, so an exception partway leaves the statements already run in effect.
        /// </summary>
        private void SaveBP2026(string ITRName, long lnAssNo)
        {
            // All values are read from this single form instance reached through
            // My.MyProject.Forms. What gets saved is whatever its text boxes and sheets hold at
            // the moment of the call.
            var frmITR4_26 = My.MyProject.Forms.frmITR4_26;

            // Clears the earlier business rows for this assessee and year, so saving the same
            // return twice does not duplicate them. lnAssNo is concatenated into the SQL as a bare
            // number and strAY is concatenated between single quotes.
            TPITRMod1.strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // Book rows are cleared as well, because the inserts below add one book row per 44AD
            // or 44ADA entry. Both deletes run before the ITRName switch, so any name other than
            // "4", null included, removes these rows and writes none back.
            TPITRMod1.strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " + lnAssNo + " AND AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            TPITRMod1.strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // lnC numbers the business rows. Each section inserted takes lnC + 1 as its SrNo, and
            // its companion rows store the same value in BussSrNo to point back to it. Later, lnC
            // is reset and reused to number the balance sheet rows.
            short lnC = 0;

            // Selects the provider. The false branch uses SqlCommand on cnTPIT and the true branch
            // uses MySqlCommand on cnTPITMysql, and both issue the same statements in the same
            // order.
            if (TPITRMod1.blnIsMySql == false)
            {
                // A null ITRName is turned into an empty string. That matches no case, so only "4"
                // leads to any inserts or to the BussBSDetails rebuild.
                switch (ITRName ?? "")
                {
                    case "4": // ITR-4
                        {
                            // Conversion.Val reads the leading number in the text and gives 0 for
                            // empty or non-numeric text. A blank, zero or negative 44AD total
                            // therefore writes no 44AD rows.
                            if (Conversion.Val(frmITR4_26.txtTotal44AD.Text) > (double)0)
                            {
                                // Every column value is passed as a parameter rather than
                                // concatenated, so text taken from the grid cells cannot change
                                // the shape of the statement.
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" 
                                    + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";

                                // The shared connection is opened only if it is not already open,
                                // and it is left open afterwards for the statements that follow.
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                var loCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                // When the 44AD block runs first, lnC is 0, so this row's SrNo is
                                // 1. SrNo and AssesseeNo are both passed as strings through
                                // ToString.
                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // BusinessName, BusinessNature and BusSubSector all come from
                                // column 1 of row 0 of the nature-of-business sheet, and
                                // BusinessCode comes from column 0 of that row. Only that first
                                // sheet row is used, and it is used for every section.
                                loCommand.Parameters.AddWithValue("BusinessName", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                // The nature, profession code, books status, audit section and
                                // Business label are fixed strings. This row therefore always
                                // records a 44AD retail-trading entry without maintained books,
                                // whatever the form says.
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection", "44AD");
                                // The 44AD total is stored here as NetProfitLoss and again as
                                // NetProfit44AD in the book row below, so both tables carry the
                                // same figure.
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txtTotal44AD.Text));
                                loCommand.Parameters.AddWithValue("Business", "44AD Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.ExecuteNonQuery();

                                // The companion book row holds the turnover split and the
                                // percentage figures for the business just inserted.
                                TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)"
                                    + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";

                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                var loCommand44AD = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                // BussSrNo is read as lnC + 1 before lnC is incremented further
                                // down, so it equals the SrNo given to the business row above.
                                loCommand44AD.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                loCommand44AD.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand44AD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // Turnover is the sum of the two turnover boxes. For example,
                                // 100000 in txtGTOaccount and 250000 in txtGTOother give 350000.
                                loCommand44AD.Parameters.AddWithValue("TotaLTurnover", (Conversion.Val(frmITR4_26.txtGTOaccount.Text) + Conversion.Val(frmITR4_26.txtGTOother.Text)));
                                // DeemedProfit is 8 percent of txtGTOother, rounded to a whole
                                // number, so 250000 gives 20000. Math.Round sends halves to the
                                // even neighbour: 156.25 gives 12.5 and then 12. A zero or
                                // negative box stores 0 instead.
                                if (Conversion.Val(frmITR4_26.txtGTOother.Text) > (double)0)
                                {
                                    loCommand44AD.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(frmITR4_26.txtGTOother.Text) * 8 / 100));
                                }
                                else
                                {
                                    loCommand44AD.Parameters.AddWithValue("DeemedProfit", 0);
                                }
                                loCommand44AD.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(frmITR4_26.txtTotal44AD.Text));
                                loCommand44AD.Parameters.AddWithValue("AccountGTO", Conversion.Val(frmITR4_26.txtGTOaccount.Text));
                                // Account6per is 6 percent of txtGTOaccount, rounded the same way,
                                // so 100000 gives 6000. A zero or negative box stores 0.
                                if (Conversion.Val(frmITR4_26.txtGTOaccount.Text) > (double)0)
                                {
                                    loCommand44AD.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(frmITR4_26.txtGTOaccount.Text) * 6 / 100));
                                }
                                else
                                {
                                    loCommand44AD.Parameters.AddWithValue("Account6per", 0);
                                }
                                // These two figures are copied from their own text boxes as typed.
                                // They are not recomputed here from the turnover boxes.
                                loCommand44AD.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(frmITR4_26.txtGTO6Per.Text));
                                loCommand44AD.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(frmITR4_26.txtGTO8Per.Text));
                                loCommand44AD.ExecuteNonQuery();
                                // lnC is incremented only after both inserts, which keeps the SrNo
                                // and BussSrNo of this pair equal and moves the next section on to
                                // the following number.
                                lnC = (short)(lnC + 1);
                            }

                            // The 44ADA block does not depend on the 44AD block. Its SrNo is 1 if
                            // no 44AD row was written and 2 if one was.
                            if (Conversion.Val(frmITR4_26.txt44ADA.Text) > (double)0)
                            {
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";

                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                var loCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                loCommand.Parameters.AddWithValue("BusinessName", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                // This row differs from the 44AD row only in its fixed nature and
                                // code text, the 44ADA section label, and the profit taken from
                                // txt44ADA.
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection","44ADA");
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txt44ADA.Text));
                                loCommand.Parameters.AddWithValue("Business", "44ADA Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.ExecuteNonQuery();

                                // The 44ADA book row names only six columns, so AccountGTO,
                                // Account6per, GTO6PerAbove and GTO8PerAbove are not supplied by
                                // this insert.
                                TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)"
                                    + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";

                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                var loCommand44AD = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                loCommand44AD.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                loCommand44AD.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand44AD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // Turnover comes from txtGTO44ADA alone. DeemedProfit on the next
                                // line is half of it, rounded, so 300000 gives 150000. That line
                                // has no positive check, so 0 gives 0 and a negative turnover
                                // gives a negative figure.
                                loCommand44AD.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(frmITR4_26.txtGTO44ADA.Text));
                                loCommand44AD.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(frmITR4_26.txtGTO44ADA.Text) * 50 / 100));
                                // The 44ADA profit goes into NetProfit44AD, the same column the
                                // 44AD book row uses for its own total.
                                loCommand44AD.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(frmITR4_26.txt44ADA.Text));
                                loCommand44AD.ExecuteNonQuery();

                                // Advances the count so that a 44AE entry written next takes the
                                // following SrNo.
                                lnC = (short)(lnC + 1);
                            }

                            // The 44AE block writes one business row for heavy-vehicle income,
                            // then one BussGoodsCarriage row for each filled line of the 44AE
                            // sheet.
                            if (Conversion.Val(frmITR4_26.txtPIncFrmHVehicles.Text) > (double)0)
                            {
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)"
                                    + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                var loCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);

                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                                // For 44AE, BusinessName is an empty string, while nature, code
                                // and sub-sector still come from the first nature-of-business row.
                                loCommand.Parameters.AddWithValue("BusinessName", "");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection", "44AE");
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txtPIncFrmHVehicles.Text));
                                loCommand.Parameters.AddWithValue("Business", "44AE Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.ExecuteNonQuery();
                                
                                // Rows 0 through NonEmptyRowCount - 1 are read by index, so the
                                // loop saves the first NonEmptyRowCount rows of the sheet. With no
                                // filled rows the bound is -1 and the body never runs. Both the
                                // bound and lnD are shorts.
                                for (short lnD = 0, loopTo1 = (short)(frmITR4_26.spr44AE_Sheet1.NonEmptyRowCount - 1); lnD <= loopTo1; lnD++)
                                {
                                    // lnC is not changed between the 44AE business insert and this
                                    // loop, so each vehicle's BussSrNo equals that business row's
                                    // SrNo. When 44AD and 44ADA rows were written first, it is 3.
                                    TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" + "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                                    var loCommand44AE = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    loCommand44AE.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                    loCommand44AE.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    loCommand44AE.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    loCommand44AE.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                    // Each sheet line is stored as one heavy goods vehicle with
                                    // NoCarriage 1. The description and ownership come as text
                                    // from columns 0 and 1.
                                    loCommand44AE.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                    loCommand44AE.Parameters.AddWithValue("NoCarriage", 1);
                                    loCommand44AE.Parameters.AddWithValue("Desc44AE", frmITR4_26.spr44AE_Sheet1.Cells[lnD, 0].Text);
                                    loCommand44AE.Parameters.AddWithValue("OwnedType", frmITR4_26.spr44AE_Sheet1.Cells[lnD, 1].Text);
                                    // Tonnage, months and income are taken from each cell's Value
                                    // and passed through Conversion.Val, so an empty cell stores
                                    // 0. The column 4 income fills both Income44AE and
                                    // Income44AEShown.
                                    loCommand44AE.Parameters.AddWithValue("NoofTon", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 2].Value));
                                    loCommand44AE.Parameters.AddWithValue("Months", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 3].Value));
                                    loCommand44AE.Parameters.AddWithValue("Income44AE", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 4].Value));
                                    loCommand44AE.Parameters.AddWithValue("Income44AEShown", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 4].Value));
                                    loCommand44AE.ExecuteNonQuery();
                                }
                            }

                            // Balance sheet rows are replaced rather than edited. The delete
                            // clears them, and the select then loads the now-empty result so that
                            // NewRow produces rows with the BussBSDetails columns.
                            TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                            var loDT = Connect.GetTable(TPITRMod1.strsql);
                            var loNewRow = default(DataRow);
                            // lnC restarts at 0 as the balance sheet counter. These SrNo values
                            // therefore begin at 0, while the business rows above begin at 1.
                            lnC = 0;

                            // Each row pairs one liability with one asset and is added when either
                            // amount is nonzero, negative values included. For example, Partner 0
                            // with Fixed 50000 still adds a row, with LiaAmount 0. The single |
                            // evaluates both reads.
                            if (!(Conversion.Val(frmITR4_26.txtFinPartner.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinFixed.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                // BPSrNo is fixed at 1 for every balance sheet row written here.
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Partners/ Members own Capital";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinPartner.Text);
                                loNewRow["AssDescriptions"] = "Fixed Assets";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinFixed.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // SrNo counts only the rows actually added. If the capital and
                            // fixed-asset pair was skipped, this row takes SrNo 0.
                            if (!(Conversion.Val(frmITR4_26.txtFinSecured.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinInventory.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Secured Loans";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinSecured.Text);
                                loNewRow["AssDescriptions"] = "Inventories";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinInventory.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Unsecured loans are paired with sundry debtors. This row's SrNo is
                            // the number of pairs added before it, from 0 to 2.
                            if (!(Conversion.Val(frmITR4_26.txtFinUnsecured.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinDebtors.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Unsecured Loans";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinUnsecured.Text);
                                loNewRow["AssDescriptions"] = "Sundry Debtors";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinDebtors.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Advances are paired with bank balances, and the row is added when
                            // either box parses to a nonzero value.
                            if (!(Conversion.Val(frmITR4_26.txtFinAdvance.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinBankBalance.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Advances";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinAdvance.Text);
                                loNewRow["AssDescriptions"] = "Balance with Banks";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinBankBalance.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Creditors are paired with cash in hand, and SrNo again follows the
                            // count of rows already added.
                            if (!(Conversion.Val(frmITR4_26.txtFinSundryCre.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinCash.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Sundry Creditors";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinSundryCre.Text);
                                loNewRow["AssDescriptions"] = "Cash-in-Hand";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinCash.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Other liabilities are paired with loans and advances. This is the
                            // last paired entry.
                            if (!(Conversion.Val(frmITR4_26.txtFinLia.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinLoans.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Other Liabilities";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinLia.Text);
                                loNewRow["AssDescriptions"] = "Loans and Advances";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinLoans.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // This entry depends on txtFinOtherAsset alone, and it fills the Lia
                            // description and amount columns from it.
                            if (!(Conversion.Val(frmITR4_26.txtFinOtherAsset.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Other Assets";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinOtherAsset.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // UpdateDataSet receives the select text that filled loDT together
                            // with the table of newly added rows. strsql is what is passed here,
                            // so assigning another statement to it after the GetTable call would
                            // change what UpdateDataSet receives.
                            Connect.UpdateDataSet(TPITRMod1.strsql, loDT);
                            break;

                        }
                }
            }
            else
            {
                // One MySqlCommand variable is reused throughout this branch. Each statement below
                // replaces it with a new command on cnTPITMysql, so the command created here is
                // never executed.
                var loCommand = new MySqlCommand();

                switch (ITRName ?? "")
                {
                    case "4": // ITR-4
                        {
                            // The 44AD rule is the same as in the SQL Server branch: a positive
                            // total writes a business row and a book row, both numbered lnC + 1.
                            if (Conversion.Val(frmITR4_26.txtTotal44AD.Text) > (double)0)
                            {
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                                // cnTPITMysql is opened only if it is not open, and it stays open
                                // for the remaining statements.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                                loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // All three name and nature columns use the same first-row cell,
                                // column 1, and the code uses column 0.
                                loCommand.Parameters.AddWithValue("BusinessName", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Retail Trading");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Retail Trading");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection", "44AD");
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txtTotal44AD.Text));
                                loCommand.Parameters.AddWithValue("Business", "44AD Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.ExecuteNonQuery();

                                TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) ";
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                                loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                loCommand.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // Turnover is the sum of the account and other turnover boxes. The
                                // 8 percent deemed profit below follows the same formula as the
                                // other branch, so 125000 in txtGTOother gives 10000.
                                loCommand.Parameters.AddWithValue("TotaLTurnover", (Conversion.Val(frmITR4_26.txtGTOaccount.Text) + Conversion.Val(frmITR4_26.txtGTOother.Text)));
                                if (Conversion.Val(frmITR4_26.txtGTOother.Text) > (double)0)
                                {
                                    loCommand.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(frmITR4_26.txtGTOother.Text) * 8 / 100));
                                }
                                else
                                {
                                    loCommand.Parameters.AddWithValue("DeemedProfit", 0);
                                }
                                loCommand.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(frmITR4_26.txtTotal44AD.Text));
                                loCommand.Parameters.AddWithValue("AccountGTO", Conversion.Val(frmITR4_26.txtGTOaccount.Text));
                                // 6 percent of the account turnover, rounded, so 80000 gives 4800.
                                // Zero or negative input stores 0.
                                if (Conversion.Val(frmITR4_26.txtGTOaccount.Text) > (double)0)
                                {
                                    loCommand.Parameters.AddWithValue("Account6per", Math.Round(Conversion.Val(frmITR4_26.txtGTOaccount.Text) * 6 / 100));
                                }
                                else
                                {
                                    loCommand.Parameters.AddWithValue("Account6per", 0);
                                }
                                loCommand.Parameters.AddWithValue("GTO6PerAbove", Conversion.Val(frmITR4_26.txtGTO6Per.Text));
                                loCommand.Parameters.AddWithValue("GTO8PerAbove", Conversion.Val(frmITR4_26.txtGTO8Per.Text));
                                loCommand.ExecuteNonQuery();
                                // lnC advances once for the 44AD pair, so its business row and
                                // book row share one number.
                                lnC = (short)(lnC + 1);
                            }

                            // 44ADA comes next. Its SrNo is 2 only when the 44AD block ran.
                            if (Conversion.Val(frmITR4_26.txt44ADA.Text) > (double)0)
                            {
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";

                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                                loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                loCommand.Parameters.AddWithValue("BusinessName", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection","44ADA");
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txt44ADA.Text));
                                loCommand.Parameters.AddWithValue("Business", "44ADA Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);

                                loCommand.ExecuteNonQuery();

                                // This book row fills the same six columns as its SQL Server
                                // counterpart.
                                TPITRMod1.strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" + "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) ";

                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();

                                loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                loCommand.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                loCommand.Parameters.AddWithValue("TotaLTurnover", Conversion.Val(frmITR4_26.txtGTO44ADA.Text));
                                // Half of the 44ADA turnover, rounded to even: 12345 gives 6172.5
                                // and then 6172.
                                loCommand.Parameters.AddWithValue("DeemedProfit", Math.Round(Conversion.Val(frmITR4_26.txtGTO44ADA.Text) * 50 / 100));
                                loCommand.Parameters.AddWithValue("NetProfit44AD", Conversion.Val(frmITR4_26.txt44ADA.Text));
                                loCommand.ExecuteNonQuery();

                                // lnC moves past the 44ADA number so that a 44AE entry is numbered
                                // after it.
                                lnC = (short)(lnC + 1);
                            }

                            // The 44AE business row takes lnC + 1 as SrNo. lnC is not incremented
                            // afterwards, so the vehicle rows below reuse that same number.
                            if (Conversion.Val(frmITR4_26.txtPIncFrmHVehicles.Text) > (double)0)
                            {
                                TPITRMod1.strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" + "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)";
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                                loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);

                                loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                loCommand.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage");
                                loCommand.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage");
                                loCommand.Parameters.AddWithValue("BusinessName", "");
                                loCommand.Parameters.AddWithValue("BookOfAccount", "Not-Maintained");
                                loCommand.Parameters.AddWithValue("AuditSection", "44AE");
                                loCommand.Parameters.AddWithValue("NetProfitLoss", Conversion.Val(frmITR4_26.txtPIncFrmHVehicles.Text));
                                loCommand.Parameters.AddWithValue("Business", "44AE Details");
                                loCommand.Parameters.AddWithValue("BusinessNature", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.Parameters.AddWithValue("BusinessCode", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 0].Text);
                                loCommand.Parameters.AddWithValue("BusSubSector", frmITR4_26.sprNatureOfBusiness_Sheet1.Cells[0, 1].Text);
                                loCommand.ExecuteNonQuery();

                                // The loop bound works as in the other branch: a NonEmptyRowCount
                                // of 3 reads rows 0, 1 and 2, and 0 reads none.
                                for (short lnD = 0, loopTo3 = (short)(frmITR4_26.spr44AE_Sheet1.NonEmptyRowCount - 1); lnD <= loopTo3; lnD++)
                                {
                                    TPITRMod1.strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" + "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)";
                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                                    loCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    loCommand.Parameters.AddWithValue("SrNo", (lnC + 1).ToString());
                                    loCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    loCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    // BussSrNo links each vehicle to the 44AE business row
                                    // inserted just above.
                                    loCommand.Parameters.AddWithValue("BussSrNo", (lnC + 1).ToString());
                                    loCommand.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle");
                                    loCommand.Parameters.AddWithValue("NoCarriage", 1);
                                    loCommand.Parameters.AddWithValue("Desc44AE", frmITR4_26.spr44AE_Sheet1.Cells[lnD, 0].Text);
                                    loCommand.Parameters.AddWithValue("OwnedType", frmITR4_26.spr44AE_Sheet1.Cells[lnD, 1].Text);
                                    // The numeric cells go through Conversion.Val on the cell
                                    // Value, so blank cells store 0. Column 4 fills both income
                                    // columns.
                                    loCommand.Parameters.AddWithValue("NoofTon", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 2].Value));
                                    loCommand.Parameters.AddWithValue("Months", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 3].Value));
                                    loCommand.Parameters.AddWithValue("Income44AE", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 4].Value));
                                    loCommand.Parameters.AddWithValue("Income44AEShown", Conversion.Val(frmITR4_26.spr44AE_Sheet1.Cells[lnD, 4].Value));
                                    loCommand.ExecuteNonQuery();
                                }
                            }

                            // BussBSDetails is rebuilt through Connect in the same way as in the
                            // SQL Server branch. This part does not use the MySQL command or
                            // cnTPITMysql directly.
                            TPITRMod1.strsql = "Delete from BussBSDetails WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " + lnAssNo + " And AY = '" + TPITRMod1.strAY + "' ";
                            var loDT = Connect.GetTable(TPITRMod1.strsql);
                            var loNewRow = default(DataRow);
                            // Balance sheet numbering restarts at 0 here, separately from the
                            // business rows.
                            lnC = 0;

                            // The row is added when either the capital figure or the fixed-asset
                            // figure is nonzero.
                            if (!(Conversion.Val(frmITR4_26.txtFinPartner.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinFixed.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Partners/ Members own Capital";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinPartner.Text);
                                loNewRow["AssDescriptions"] = "Fixed Assets";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinFixed.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // If the previous pair was skipped, this secured-loan and inventory
                            // row takes SrNo 0.
                            if (!(Conversion.Val(frmITR4_26.txtFinSecured.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinInventory.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Secured Loans";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinSecured.Text);
                                loNewRow["AssDescriptions"] = "Inventories";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinInventory.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // The debtors row is added when either unsecured loans or debtors is
                            // nonzero.
                            if (!(Conversion.Val(frmITR4_26.txtFinUnsecured.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinDebtors.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Unsecured Loans";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinUnsecured.Text);
                                loNewRow["AssDescriptions"] = "Sundry Debtors";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinDebtors.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Bank balance alone is enough to add this row, with LiaAmount 0 when
                            // no advances are entered.
                            if (!(Conversion.Val(frmITR4_26.txtFinAdvance.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinBankBalance.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Advances";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinAdvance.Text);
                                loNewRow["AssDescriptions"] = "Balance with Banks";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinBankBalance.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Cash in hand alone is enough to add this row, and the reverse holds
                            // for creditors.
                            if (!(Conversion.Val(frmITR4_26.txtFinSundryCre.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinCash.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Sundry Creditors";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinSundryCre.Text);
                                loNewRow["AssDescriptions"] = "Cash-in-Hand";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinCash.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // If every earlier pair was zero, this row takes SrNo 0. With two
                            // earlier rows it takes 2.
                            if (!(Conversion.Val(frmITR4_26.txtFinLia.Text) == (double)0) | !(Conversion.Val(frmITR4_26.txtFinLoans.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Other Liabilities";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinLia.Text);
                                loNewRow["AssDescriptions"] = "Loans and Advances";
                                loNewRow["AssAmount"] = Conversion.Val(frmITR4_26.txtFinLoans.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // Added only when txtFinOtherAsset parses to a nonzero value.
                            if (!(Conversion.Val(frmITR4_26.txtFinOtherAsset.Text) == (double)0))
                            {
                                loNewRow = loDT.NewRow();
                                loNewRow["SrNo"] = lnC;
                                loNewRow["AssesseeNo"] = lnAssNo;
                                loNewRow["AY"] = TPITRMod1.strAY;
                                loNewRow["BPSrNo"] = 1;
                                loNewRow["LiaDescriptions"] = "Other Assets";
                                loNewRow["LiaAmount"] = Conversion.Val(frmITR4_26.txtFinOtherAsset.Text);
                                loDT.Rows.Add(loNewRow);
                                lnC = (short)(lnC + 1);
                            }

                            // The added rows are written through UpdateDataSet, with strsql still
                            // holding the select that loaded the table.
                            Connect.UpdateDataSet(TPITRMod1.strsql, loDT);
                            break;
                        }
                }
            }
        }
    }
}
