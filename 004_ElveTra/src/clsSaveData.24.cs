/*
 * Stores tax-return data for the current assessee: interest figures read from one of four return
 * forms, and profit-and-loss grid lines. It also maps advance-payment dates to installment numbers
 * and deduction section codes to display labels. All methods share state held in TPITRMod1: the
 * assessee number, strFY and strAY, the SQL Server and MySQL connections, and strsql, which each
 * method overwrites before use. Both save methods first delete the existing rows for the assessee
 * and year, then insert fresh ones, so saving again replaces earlier data instead of adding to it.
 * Statements run through the Connect helper or through a command on the open shared connection.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.OleDb;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Replaces the InterestDetails row for lnAssNo and TPITRMod1.strAY with values read from
        /// the form that ITRName selects. Only "1" to "4" are handled. Any other ITRName still runs
        /// the delete but inserts nothing, so the assessee is left with no interest row for that
        /// year.
        /// </summary>
        private void SaveInterest2024(string ITRName, long lnAssNo)
        {
            // The delete runs before either branch and through Connect rather than the command
            // below, so old rows are gone before the insert. A failure later in the method leaves
            // the year with no row.
            TPITRMod1.strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ;";
            Connect.RunSql(TPITRMod1.strsql);
            // blnIsMySql picks the provider: false sends the insert through SqlClient on cnTPIT,
            // true through MySqlCommand on cnTPITMysql. The SQL text and the parameter values are
            // the same in both branches.
            if (!TPITRMod1.blnIsMySql)
            {
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)" +
              "Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";
                
                // The shared connection is opened only when it is not already open, and it is left
                // open afterwards for later callers.
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                    TPITRMod1.cnTPIT.Open();
            
                System.Data.SqlClient.SqlCommand insCMD = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);

                // The assessee number is bound as its string form and the year as strAY. These two
                // parameters are added before the switch, so every case only adds the remaining
                // nine.
                insCMD.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                insCMD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                // Each case reads the same four interest amounts from a different form. Forms 1
                // and 4 name their boxes txtInterest234*, while forms 2 and 3 use txtInt234*, so a
                // change to one pair of forms does not carry over to the other.
                switch (ITRName)
                {
                    case "1":
                        // Reads the project's default instance of the form, so the values are
                        // whatever that instance currently shows.
                        frmITR1_24 fr1 = My.MyProject.Forms.frmITR1_24;
                        // Conversion.Val reads the leading numeric part of the text and yields 0
                        // for an empty box, so "" becomes 0 and "250.50" becomes 250.5.
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr1.txtInterest234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr1.txtInterest234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr1.txtInterest234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr1.txtInterest234F.Text));
                        // All four Tic columns are written as the constant "1" in every case;
                        // nothing on the form affects them.
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        // The masked date text is stored exactly as displayed, not parsed into a
                        // date.
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr1.mskFormDate.Text);
                        // ExecuteNonQuery sits inside each case, so the insert runs only when
                        // ITRName matched one of the cases.
                        insCMD.ExecuteNonQuery();
                        break;
                    case "4":
                        frmITR4_24 fr4 = My.MyProject.Forms.frmITR4_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr4.txtInterest234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr4.txtInterest234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr4.txtInterest234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr4.txtInterest234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr4.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                    case "2":
                        frmITR2_24 fr42 = My.MyProject.Forms.frmITR2_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr42.txtInt234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr42.txtInt234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr42.txtInt234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr42.txtInt234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr42.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                    case "3":
                        frmITR3_24 fr3 = My.MyProject.Forms.frmITR3_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr3.txtInt234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr3.txtInt234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr3.txtInt234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr3.txtInt234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr3.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                }
            }
            else
            {
                // Same statement as the SQL Server branch. MySqlCommand binds the @-prefixed names
                // written in the text.
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)" +
                  "Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";


                // The MySQL connection is opened only if needed and is not closed here.
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    TPITRMod1.cnTPITMysql.Open();

                // Same parameters and case layout as the SqlClient branch; a change to one branch
                // has to be made in the other as well.
                MySql.Data.MySqlClient.MySqlCommand insCMD = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);

                insCMD.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                insCMD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                // Matches ITRName on the same strings "1" to "4"; any other value inserts nothing
                // here either.
                switch (ITRName)
                {
                    case "1":
                        frmITR1_24 fr1 = My.MyProject.Forms.frmITR1_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr1.txtInterest234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr1.txtInterest234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr1.txtInterest234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr1.txtInterest234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr1.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                    case "4":
                        frmITR4_24 fr4 = My.MyProject.Forms.frmITR4_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr4.txtInterest234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr4.txtInterest234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr4.txtInterest234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr4.txtInterest234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr4.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                    case "2":
                        frmITR2_24 fr42 = My.MyProject.Forms.frmITR2_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr42.txtInt234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr42.txtInt234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr42.txtInt234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr42.txtInt234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr42.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                    case "3":
                        frmITR3_24 fr3 = My.MyProject.Forms.frmITR3_24;
                        insCMD.Parameters.AddWithValue("@Int234AUser", Conversion.Val(fr3.txtInt234A.Text));
                        insCMD.Parameters.AddWithValue("@Int234BUser", Conversion.Val(fr3.txtInt234B.Text));
                        insCMD.Parameters.AddWithValue("@Int234CUser", Conversion.Val(fr3.txtInt234C.Text));
                        insCMD.Parameters.AddWithValue("@Int234FUser", Conversion.Val(fr3.txtInt234F.Text));
                        insCMD.Parameters.AddWithValue("@Int234ATic", "1");
                        insCMD.Parameters.AddWithValue("@Int234BTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234CTic", "1");
                        insCMD.Parameters.AddWithValue("@Int234FTic", "1");
                        insCMD.Parameters.AddWithValue("@ReturnFileOn", fr3.mskFormDate.Text);
                        insCMD.ExecuteNonQuery();
                        break;
                }

            }
        }

        /// <summary>
        /// Returns the advance-tax installment number 1 to 5 for a payment date by comparing it
        /// with five cut-offs in turn. The first three cut-offs take their year from the first four
        /// characters of strFY, the last two from strAY. Example with strFY "2023-24" and strAY
        /// "2024-25": the cut-offs are 15/06/2023, 15/09/2023, 15/12/2023, 15/03/2024 and
        /// 31/03/2024. A date of 10/09/2023 returns 2, and 20/03/2024 returns 5.
        /// </summary>
        private int InstallmentNo(DateTime strAdDate)
        {
            // Stays 0 when the date is after the last cut-off, so callers get 0 for a payment
            // later than 31 March of the strAY year.
            short intInstallmentNo = 0;
            // The cut-off strings are built day first, so DateValue must parse them under a
            // day/month culture. The comparison is inclusive, and DateValue gives midnight, so a
            // date on 15 June carrying a later time of day counts toward installment 2.
            if (strAdDate <= DateAndTime.DateValue("15/06/" + Strings.Left(TPITRMod1.strFY, 4)))
            {
                intInstallmentNo = 1;
            }
            else if (strAdDate <= DateAndTime.DateValue("15/09/" + Strings.Left(TPITRMod1.strFY, 4)))
            {
                intInstallmentNo = 2;
            }
            else if (strAdDate <= DateAndTime.DateValue("15/12/" + Strings.Left(TPITRMod1.strFY, 4)))
            {
                intInstallmentNo = 3;
            }
            else if (strAdDate <= DateAndTime.DateValue("15/03/" + Strings.Left(TPITRMod1.strAY, 4)))
            {
                intInstallmentNo = 4;
            }
            else if (strAdDate <= DateAndTime.DateValue("31/03/" + Strings.Left(TPITRMod1.strAY, 4)))
            {
                intInstallmentNo = 5;
            }
            return intInstallmentNo;
        }

        /// <summary>
        /// Maps a deduction section code to its display label by exact, case-sensitive match. Any
        /// unlisted code, including a different letter case or null, matches no case and returns an
        /// empty string.
        /// </summary>
        private String DeductionText(String strDedSec)
        {
            // Starts empty so that an unmatched code returns "" rather than null.
            String sDedText = "";
            switch (strDedSec)
            {
                // The key "80C" returns a label that begins "80CCE", so the stored code and the
                // displayed prefix differ for this entry.
                case "80C":
                    sDedText = "80CCE - Investments and Deposits";
                    break;
                case "80CCDEmployeeOrSE":
                    sDedText = "Employees Contribution to New Pension Scheme u/s 80CCD(1)";
                    break;
                case "80CCC":
                    sDedText = "Contribution to Pension Funds u/s 80CCC";
                    break;
                case "80CCDEmployer":
                    sDedText = "80CCD(2) - Employer Contribution to New Pension Scheme";
                    break;
                case "80CCD1B":
                    sDedText = "80CCD1B - Contribution to NPS by Individual";
                    break;
                case "80CCG":
                    sDedText = "80CCG - Investment made under any equity saving scheme";
                    break;
                case "80D":
                    sDedText = "80D - Mediclaim Insurance Premium";
                    break;
                case "80DD":
                    sDedText = "80DD - Maintenance & Treatment of Handicapped Dependent";
                    break;
                case "80DDB":
                    sDedText = "80DDB - Medical Treatment of Specified Disease";
                    break;
                case "80E":
                    sDedText = "80E - Interest on Loan taken for Higher Education";
                    break;
                case "80EE":
                    sDedText = "80EE - Deduction in respect of interest on loan taken for residential properties";
                    break;           
                case "80G":
                    sDedText = "80G - Donations to Certain Funds, Charitable Institutions";
                    break;
                case "80GG":
                    sDedText = "80GG - Rent Paid for Residential Accomodtion";
                    break;
                case "80GGA":
                    sDedText = "80GGA - Donations for Scientific Research or Rural Development";
                    break;
                case "80GGB":
                    sDedText = "80GGB - Deduction in respect of contributions given to political parties by companies.";
                    break;
                case "80GGC":
                    sDedText = "80GGC - Deduction in respect of contributions given to political parties by any Person.";
                    break;
                case "80IA":
                    sDedText = "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc";
                    break;
                case "80IAB":
                    sDedText = "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone";
                    break;
                case "80IB":
                    sDedText = "80IB - Profits from industrial undertakings other than Infrastructure development";
                    break;
                case "80IBA":
                    sDedText = "80IBA -Deductions in respect of profits and gains from Housing projects";
                    break;
                case "80IC":
                    sDedText = "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States";
                    break;
                case "80ID":
                    sDedText = "80ID- Deduction in respect of profit and gains from business of hotels/convention centres in NCR area";
                    break;
                case "80JJA":
                    sDedText = "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste";
                    break;
                case "80JJAA":
                    sDedText = "80JJAA - Deduction for additional wages";
                    break;
                case "80L":
                    sDedText = "80L - Interest on Investments & Deposites";
                    break;
                case "80P":
                    sDedText = "80P - Deduction in Respect of Income of Co-Operative Society";
                    break;
                case "80PA":
                    sDedText = "80PA - Deduction in respect of certain income of producer companies";
                    break;
                case "80QQB":
                    sDedText = "80QQB - Royalty income of aurthors of books other than text books";
                    break;
                case "80RRB":
                    sDedText = "80RRB - Royalty on patents";
                    break;
                case "80TTA":
                    sDedText = "80TTA - Interest on deposites in Saving account.";
                    break;
                case "80TTB":
                    sDedText = "80TTB - Interest on deposites in case of senior citizen";
                    break;
                case "80U":
                    sDedText = "80U - Permanent Physical Disability";
                    break;
            }
            return sDedText;
        }

        //Insert/Delete from PL to FinAmountDetails
        public void SaveToPL(ref SheetView SprOperating, ref SheetView SprOthIncome, ref SheetView SprExpenses,string strITR,string strBussName)
        {
            // Removes every FinAmountDetails row for the assessee and FY, whatever its AccountType
            // or BusinessName, before the three grids are written back.
            TPITRMod1.strsql = "Delete  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Runs after the delete, so it returns no rows for this assessee and year. It is used
            // for the table's column layout, and strsql must still hold this select when
            // UpdateDataSet is called at the end.
            TPITRMod1.strsql = "select * from FinAmountDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            DataTable dtb = Connect.GetTable(TPITRMod1.strsql);
            DataRow dtrRow;
            // Walks rows 0 to NonEmptyRowCount-1 of the operating-revenue grid. Column 0 gives the
            // description and column 1 the amount.
            for (int i = 0; i <= (SprOperating.NonEmptyRowCount - 1); i++)
            {
                dtrRow = dtb.NewRow();
                dtrRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                dtrRow["FY"] = TPITRMod1.strFY;
                if (Conversions.ToDouble(strITR) == 3)
                {
                    dtrRow["Header"] = "Other operating revenues-PL Account";
                }
                else if (Conversions.ToDouble(strITR) == 5)
                {
                    dtrRow["Header"] = "Other Operating revenues 1-PL";
                }
                else if (Conversions.ToDouble(strITR) == 6)
                {
                    dtrRow["Header"] = "Other operating revenues-PL Account";
                }
                dtrRow["Discription"] = SprOperating.Cells[i, 0].Text;
                // Val reads the cell's value rather than its text, and a non-numeric value gives
                // 0.
                dtrRow["Amount"] = Conversion.Val(SprOperating.Cells[i, 1].Value);
                // Every row from all three grids is tagged "PL" and carries the business name
                // passed in.
                dtrRow["AccountType"] = "PL";
                dtrRow["BusinessName"] = strBussName;
                dtb.Rows.Add(dtrRow);
            }
            
            // Same steps for the other-income grid. Only the header text differs by return type.
            for (int i = 0; i <= SprOthIncome.NonEmptyRowCount - 1; i++)
            {
                dtrRow = dtb.NewRow();
                dtrRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                dtrRow["FY"] = TPITRMod1.strFY;
                if (Conversions.ToDouble(strITR) == 3)
                {
                    dtrRow["Header"] = "Any other income-PL Account";
                }
                else if (Conversions.ToDouble(strITR) == 5)
                {
                    dtrRow["Header"] = "Any other income 1-PL";
                }
                else if (Conversions.ToDouble(strITR) == 6)
                {
                    dtrRow["Header"] = "Any other income-PL Account";
                }
                dtrRow["Discription"] = SprOthIncome.Cells[i, 0].Text;
                dtrRow["Amount"] = Conversion.Val(SprOthIncome.Cells[i, 1].Value);
                dtrRow["AccountType"] = "PL";
                dtrRow["BusinessName"] = strBussName;
                dtb.Rows.Add(dtrRow);
            }

            // Same steps for the expenses grid, with its own header text.
            for (int i = 0; i <= SprExpenses.NonEmptyRowCount - 1; i++)
            {
                dtrRow = dtb.NewRow();
                dtrRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                dtrRow["FY"] = TPITRMod1.strFY;
                if (Conversions.ToDouble(strITR) == 3)
                {
                    dtrRow["Header"] = "Other Expences-PL Account";
                }
                else if (Conversions.ToDouble(strITR) == 5)
                {
                    dtrRow["Header"] = "Other Expences 1-PL";
                }
                else if (Conversions.ToDouble(strITR) == 6)
                {
                    dtrRow["Header"] = "Other Expences-PL Account";
                }
                dtrRow["Discription"] = SprExpenses.Cells[i, 0].Text;
                dtrRow["Amount"] = Conversion.Val(SprExpenses.Cells[i, 1].Value);
                dtrRow["AccountType"] = "PL";
                dtrRow["BusinessName"] = strBussName;
                dtb.Rows.Add(dtrRow);
            }
            // Sends the rows added to dtb to the database, using the select kept in strsql to
            // describe the target table.
            Connect.UpdateDataSet(TPITRMod1.strsql, dtb);
            // The confirmation is shown only if UpdateDataSet returned without throwing. The table
            // is disposed after the message box is closed.
            Interaction.MsgBox("Data Updated Successfully.");
            dtb.Dispose();
        }
    }
}
