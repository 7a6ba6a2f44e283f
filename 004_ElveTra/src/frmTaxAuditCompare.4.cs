/*
 * Fills column index 6 of sprOI_Sheet1 with totals taken from the Form3CD audit-report tables for
 * the assessee and assessment year held in TPITRMod1.intAssesseeNo and TPITRMod1.strAY. Each block
 * builds one query in the shared TPITRMod1.strsql field, loads it through Connect.GetTable into
 * one reused DataTable, and sums one or more numeric columns into fixed sheet rows. Some blocks
 * first filter rows by a text column or by comparing two dates. Most target cells are zeroed only
 * when their query returns rows, so with no data they keep what the sheet already showed. Rows 45,
 * 49–51, 111 and 112 are always overwritten, and rows 49–51 are built in local doubles before a
 * single write.
 */
#pragma warning disable CS1912
using Interaction = Microsoft.VisualBasic.Interaction;
using FarPoint.Win.Spread;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using System;
using System.Data;
using System.Linq;
using System.Media;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmTaxAuditCompare : Form
	{

		/// <summary>
		/// Returns nothing and depends on intAssesseeNo and strAY being set before it runs, since
		/// every query is filtered by both. Amounts go through Conversion.Val, which reads the
		/// leading numeric part of a string and yields 0 for empty text. A DBNull field, whose
		/// ToString is empty, therefore counts as 0 instead of throwing.
		/// </summary>
		private void fillfromAuditreport()
        {
            DataTable dt = new DataTable();

            // Every block overwrites this shared field. The year is wrapped in quotes as text,
            // while the assessee number is concatenated without quotes.
            TPITRMod1.strsql = "Select * From Form3CDDetailsOfDeviation Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            // The zeroing sits inside this guard. When the table has no rows for this assessee and
            // year, rows 2 and 3 keep their previous contents. Most blocks below follow the same
            // pattern.
            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[2, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[3, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // Each pass adds the row's amount to the cell's current Value with late-bound
                    // VB addition and writes the result back as text. For example,
                    // IncreaseInProfit values 100 and 250 leave the cell at 350.
                    sprOI_Sheet1.Cells[2, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[2, 6].Value, Conversion.Val(dt.Rows[Inti1]["IncreaseInProfit"].ToString())));
                    sprOI_Sheet1.Cells[3, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[3, 6].Value, Conversion.Val(dt.Rows[Inti1]["DecreaseInProfit"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDMethodofDeviationChange Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[8, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[9, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // This is the same running sum as rows 2 and 3, read from the IncreaseProfit
                    // and DecreaseProfit columns of the method-change table.
                    sprOI_Sheet1.Cells[8, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[8, 6].Value, Conversion.Val(dt.Rows[Inti1]["IncreaseProfit"].ToString())));
                    sprOI_Sheet1.Cells[9, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[9, 6].Value, Conversion.Val(dt.Rows[Inti1]["DecreaseProfit"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDItemSection28 Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Every Amount row from the table is totalled into row 11. The blocks for rows 12,
                // 13, 14 and 20 repeat this single-cell pattern with their own tables.
                sprOI_Sheet1.Cells[11, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[11, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[11, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDCreditDrawbacks Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[12, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[12, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[12, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDEscalationClaims Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[13, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[13, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[13, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDOtherItemOfIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[14, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[14, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[14, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDSumPaidToEmployees Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[20, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[20, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[20, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // One Form3CDMain query feeds six rows at once. All six are zeroed together, and
                // each pass adds the matching txt column. If several rows exist for the same
                // assessee and year, their values are totalled.
                sprOI_Sheet1.Cells[21, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[54, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[55, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[63, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[64, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[108, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[21, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[21, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt21i"].ToString())));
                    sprOI_Sheet1.Cells[54, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[54, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt21biv"].ToString())));
                    sprOI_Sheet1.Cells[55, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[55, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt21bv"].ToString())));
                    sprOI_Sheet1.Cells[63, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[63, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt21e"].ToString())));
                    sprOI_Sheet1.Cells[64, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[64, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt21f"].ToString())));
                    sprOI_Sheet1.Cells[108, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[108, 6].Value, Conversion.Val(dt.Rows[Inti1]["txt22"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[28, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // Both IsDate checks are always evaluated because & does not short-circuit.
                    // The date comparison runs only when both strings parse as dates, and
                    // SumReceived is added only when the actual payment date is strictly later
                    // than the due date. A payment made five days after its due date is added. A
                    // payment made on the due date, or a row with a blank date, adds nothing.
                    if (Information.IsDate(dt.Rows[Inti1]["ActualDateOfPayment"].ToString()) & Information.IsDate(dt.Rows[Inti1]["DueDateForPayment"].ToString()) && DateTime.Compare(Conversions.ToDate(dt.Rows[Inti1]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dt.Rows[Inti1]["DueDateForPayment"].ToString())) > 0)
                    {
                        sprOI_Sheet1.Cells[28, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[28, 6].Value, Conversion.Val(dt.Rows[Inti1]["SumReceived"].ToString())));
                    }
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Seven rows are zeroed. The Nature tests below route each debit to a row by its
                // description. A row whose Nature matches none of the texts is not added anywhere.
                sprOI_Sheet1.Cells[38, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[39, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[40, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[41, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[42, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[43, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[44, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // CompareString with false does a binary, case-sensitive comparison. The
                    // stored Nature must equal this text exactly, including spacing and
                    // punctuation, or the amount is skipped.
                    if (Operators.CompareString(dt.Rows[Inti1]["Nature"].ToString(), "Capital expenditure", false) == 0)
                    {
                        sprOI_Sheet1.Cells[38, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[38, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                    if (Operators.CompareString(dt.Rows[Inti1]["Nature"].ToString(), "Personal expenditure", false) == 0)
                    {
                        sprOI_Sheet1.Cells[39, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[39, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                    // This is an exact match on the full description, so a shortened or reworded
                    // Nature stored in the table goes to no row.
                    if (Operators.CompareString(dt.Rows[Inti1]["Nature"].ToString(), "Advertisement expenditure in any souvenir, brochure, tract, pamphlet or the like published by political party", false) == 0)
                    {
                        sprOI_Sheet1.Cells[41, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[41, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                    if (Operators.CompareString(dt.Rows[Inti1]["Nature"].ToString(), "Expenditure for any purpose which is an offence or is prohibited by law or expenditure by way of penalty or fine for violation of any law (enacted in India or outside India)", false) == 0)
                    {
                        sprOI_Sheet1.Cells[42, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[42, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                    if (Operators.CompareString(dt.Rows[Inti1]["Nature"].ToString(), "Expenditure by way of any other penalty or fine not covered above", false) == 0)
                    {
                        sprOI_Sheet1.Cells[43, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[43, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                    // This test uses StartsWith instead of equality, so any Nature that begins
                    // with this text matches whatever follows it. Any longer wording that keeps
                    // this prefix still lands in row 44.
                    if (dt.Rows[Inti1]["Nature"].ToString().StartsWith("Expenditure incurred to compound an offence under any law for the time being in force, in India or outside India"))
                    {
                        sprOI_Sheet1.Cells[44, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[44, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                    }
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDLiabilityofContingentNature Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            // Row 45 is zeroed before the row-count check, unlike the blocks above. It reads 0
            // when no rows exist instead of keeping an older value.
            sprOI_Sheet1.Cells[45, 6].Text = Conversions.ToString(0);
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[45, 6].Text = Conversions.ToString(Operators.AddObject(sprOI_Sheet1.Cells[45, 6].Value, Conversion.Val(dt.Rows[Inti1]["Amount"].ToString())));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Dble1 and Dble2 hold the totals of the two 40ai tables and are combined only after
            // both queries have run. No cell is touched until row 49 is written.
            double Dble1 = 0, Dble2 = 0;
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble1 = Dble1 + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString());
                }
            }

            TPITRMod1.strsql = "Select * From Form3CD40aiDetailsTaxDeductedNotPaid Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble2 = Dble2 + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString());
                }
            }

            double Dble3 = Dble1 + Dble2;
            // Row 49 is always written as the plain sum, even when both tables are empty. For
            // example, 1000 not deducted plus 500 deducted but not paid gives 1500.
            sprOI_Sheet1.Cells[49, 6].Text = Conversions.ToString(Dble3);

            TPITRMod1.strsql = "Select * From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // These are reset because they still hold the 40ai totals. Without the reset, row 50
            // would include the previous block's amounts.
            Dble1 = 0;
            Dble2 = 0;
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble1 = Dble1 + Conversion.Val(dt.Rows[Inti1]["AmountOfPayment"].ToString());
                }
            }

            TPITRMod1.strsql = "Select * From Form3CD40aiiDetailsTaxDeductedNotPaid Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Dble4, Dble5 and Dble6 total tax deducted, tax deposited and payment amount across
            // every row of the deducted-but-not-paid table.
            double Dble4 = 0, Dble5 = 0, Dble6 = 0;
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble4 = Dble4 + Conversion.Val(dt.Rows[Inti1]["TaxDeducted"].ToString());
                    Dble5 = Dble5 + Conversion.Val(dt.Rows[Inti1]["TaxDeposited"].ToString());
                    Dble6 = Dble6 + Conversion.Val(dt.Rows[Inti1]["AmountOfPayment"].ToString());
                }
                // The undeposited share of tax is applied to the total payment amount. With 100
                // deducted, 40 deposited and 10000 paid, (100 − 40) / 100 × 10000 = 6000.
                // Math.Round with no mode rounds a midpoint to the even neighbour. A negative
                // result, which occurs when more was deposited than deducted, is clamped to 0.
                Dble2 = Math.Round((Dble4 - Dble5) / Dble4 * Dble6);
                if (Dble2 < 0)
                {
                    Dble2 = 0;
                }
            }

            // Row 50 takes 30 percent of the combined amount. Continuing the example, with 2000
            // from the not-deducted table, (2000 + 6000) × 0.3 = 2400. This row is always written,
            // so it becomes 0 when both tables are empty.
            Dble3 = (Dble1 + Dble2) * 0.3;
            sprOI_Sheet1.Cells[50, 6].Text = Conversions.ToString(Dble3);

            TPITRMod1.strsql = "Select * From Form3CD21iiiA Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // The locals are reset again because they carry the 40aii values. The Form3CD21iiiA
            // and Form3CD21iiib pair repeats the same share calculation without the 0.3 factor.
            Dble1 = 0;
            Dble2 = 0;
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble1 = Dble1 + Conversion.Val(dt.Rows[Inti1]["AmountOfPayment"].ToString());
                }
            }

            TPITRMod1.strsql = "Select * From Form3CD21iiib Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            Dble4 = 0;
            Dble5 = 0;
            Dble6 = 0;
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    Dble4 = Dble4 + Conversion.Val(dt.Rows[Inti1]["TaxDeducted"].ToString());
                    Dble5 = Dble5 + Conversion.Val(dt.Rows[Inti1]["TaxDeposited"].ToString());
                    Dble6 = Dble6 + Conversion.Val(dt.Rows[Inti1]["AmountOfPayment"].ToString());
                }
                Dble2 = Math.Round((Dble4 - Dble5) / Dble4 * Dble6);
                if (Dble2 < 0)
                {
                    Dble2 = 0;
                }
            }

            Dble3 = Dble1 + Dble2;
            // Row 51 is the unscaled sum and is always written. With the same figures as above it
            // would be 8000.
            sprOI_Sheet1.Cells[51, 6].Text = Conversions.ToString(Dble3);

            TPITRMod1.strsql = "Select * From Form3CDAmountInadmissible40a Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[52, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // From here the running sums read the cell's Text back through Conversion.Val
                    // instead of adding to its Value. A blank or non-numeric cell therefore counts
                    // as 0 at the start of the sum.
                    sprOI_Sheet1.Cells[52, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[52, 6].Text) + Conversion.Val(dt.Rows[Inti1]["AmountOfPayment"].ToString()));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[56, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // The summed column here is AmountInadmissible, not Amount. Only its leading
                    // numeric part contributes.
                    sprOI_Sheet1.Cells[56, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[56, 6].Text) + Conversion.Val(dt.Rows[Inti1]["AmountInadmissible"].ToString()));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                sprOI_Sheet1.Cells[62, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[62, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[62, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                }
            }

            // Form3CDSection43B is read twice, filtered by Clause '26Aa' here and '26Bb' below.
            // Each read maps its sub-section markers to its own block of eight rows.
            TPITRMod1.strsql = "Select * From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Aa'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // These eight cells are not zeroed here, so each amount adds onto whatever text
                // the cell already holds. A row matching none of the markers is ignored.
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // Contains is an ordinal substring test, so a SectionName only needs to
                    // include the marker somewhere. For example, "Sec 43B(b) bonus" lands in row
                    // 69.
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(a)"))
                    {
                        sprOI_Sheet1.Cells[68, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[68, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(b)"))
                    {
                        sprOI_Sheet1.Cells[69, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[69, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(c)"))
                    {
                        sprOI_Sheet1.Cells[70, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[70, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(d)"))
                    {
                        sprOI_Sheet1.Cells[71, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[71, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    // A SectionName of "43B(da)" does not contain "43B(d)", because the character
                    // after "d" is "a" rather than ")". Rows 71 and 72 therefore stay separate.
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(da)"))
                    {
                        sprOI_Sheet1.Cells[72, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[72, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(e)"))
                    {
                        sprOI_Sheet1.Cells[73, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[73, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(f)"))
                    {
                        sprOI_Sheet1.Cells[74, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[74, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(g)"))
                    {
                        sprOI_Sheet1.Cells[75, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[75, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                }
            }

            // This block uses the same marker-to-row mapping as the 26Aa block, shifted to rows 79
            // through 86. It likewise adds to the cells' existing contents without zeroing them
            // first.
            TPITRMod1.strsql = "Select * From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(a)"))
                    {
                        sprOI_Sheet1.Cells[79, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[79, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(b)"))
                    {
                        sprOI_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[80, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(c)"))
                    {
                        sprOI_Sheet1.Cells[81, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[81, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(d)"))
                    {
                        sprOI_Sheet1.Cells[82, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[82, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(da)"))
                    {
                        sprOI_Sheet1.Cells[83, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[83, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(e)"))
                    {
                        sprOI_Sheet1.Cells[84, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[84, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(f)"))
                    {
                        sprOI_Sheet1.Cells[85, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[85, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("43B(g)"))
                    {
                        sprOI_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[86, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDDeemedProfit32AC_33AB_33ABA_33AC Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Both rows are zeroed only when the deemed-profit table has rows. Each row is
                // then routed by a substring test on SectionName.
                sprOI_Sheet1.Cells[100, 6].Text = Conversions.ToString(0);
                sprOI_Sheet1.Cells[101, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("33AB"))
                    {
                        sprOI_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[100, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                    if (dt.Rows[Inti1]["SectionName"].ToString().Contains("33ABA"))
                    {
                        sprOI_Sheet1.Cells[101, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[101, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                    }
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDProfitSection41 Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Row 102 totals the AmountOfIncome column of the section 41 table. The cell is
                // zeroed first only when rows exist.
                sprOI_Sheet1.Cells[102, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[102, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[102, 6].Text) + Conversion.Val(dt.Rows[Inti1]["AmountOfIncome"].ToString()));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDDeductionInadmissible14A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Row 104 totals the Amount column of the 14A table. With no rows, the previous
                // value stays.
                sprOI_Sheet1.Cells[104, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    sprOI_Sheet1.Cells[104, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[104, 6].Text) + Conversion.Val(dt.Rows[Inti1]["Amount"].ToString()));
                }
            }

            TPITRMod1.strsql = "Select * From Form3CDPoint29Ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // This cell and row 112 are zeroed without a row-count guard. With no rows the loop
            // body never runs, so the cell ends at 0.
            sprOI_Sheet1.Cells[111, 6].Text = Conversions.ToString(0);
            for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
            {
                // The column summed is NatureOfAmount. Conversion.Val takes only its leading
                // numeric part, so text that does not start with a number adds 0.
                sprOI_Sheet1.Cells[111, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[111, 6].Text) + Conversion.Val(dt.Rows[Inti1]["NatureOfAmount"].ToString()));
            }

            TPITRMod1.strsql = "Select * From Form3CDNatureOfDividend Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            sprOI_Sheet1.Cells[112, 6].Text = Conversions.ToString(0);
            for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
            {
                // The dividend total reads the AmountRecieved column, spelled as the code has it.
                // A misspelled column name here would throw at run time.
                sprOI_Sheet1.Cells[112, 6].Text = Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[112, 6].Text) + Conversion.Val(dt.Rows[Inti1]["AmountRecieved"].ToString()));
            }

            TPITRMod1.strsql = "Select * From Form3CDAmountAdmissible Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);

            if (dt.Rows.Count > 0)
            {
                // Row 115 is zeroed only when rows exist and then totals AmountAdmissible.
                sprOI_Sheet1.Cells[115, 6].Text = Conversions.ToString(0);
                for (int Inti1 = 0; Inti1 <= dt.Rows.Count - 1; Inti1++)
                {
                    // DBNull is replaced by an empty string through Interaction.IIf before the
                    // late-bound addition. IIf evaluates both branches, which here only reads the
                    // same field twice. A non-null value is passed as the raw field object, not
                    // through Conversion.Val.
                    sprOI_Sheet1.Cells[115, 6].Text = Conversions.ToString(Operators.AddObject(Conversion.Val(sprOI_Sheet1.Cells[115, 6].Text), Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dt.Rows[Inti1]["AmountAdmissible"])), "", 
                    RuntimeHelpers.GetObjectValue(dt.Rows[Inti1]["AmountAdmissible"]))));
                }
            }
        }
	}
}
