/*
 * Maps descriptive tax-section labels to short codes, checks ten-character PAN strings, and writes
 * R1C1 formulas into FarPoint Spread grids chosen by the control's Name. The methods share no
 * state and can be called in any order. ApplyFormulae switches the active sheet to R1C1 reference
 * style before writing, so every offset such as RC[-2] or R[-5]C counts from the cell that holds
 * the formula.
 */
using System;
using System.Linq;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;


namespace ElveTra
{
    static partial class TPITRMod1
    {
    /// <summary>
    /// Returns the code for a label by exact, case-sensitive string equality tested top to bottom,
    /// so the first matching branch wins. Any label not listed, including null, yields "Others".
    /// Spacing and punctuation must match exactly: "115E(a) - Investment income" and "115E(a)
    /// -Investment income" are separate branches that both give "5Ea".
    /// </summary>
    public static string GetOSSectionCode(string strSEC)
        {
            string getossectioncode;
            string str = strSEC;
            if (str == "111 - Tax on accumulated balance of recognised PF")
            {
                getossectioncode = "1";
            }
            else if (str == "111A (STCG on shares where STT paid)")
            {
                getossectioncode = "1A";
            }
            else if (str == "112 (LTCG on others)")
            {
                getossectioncode = "21";
            }
            else if (str == "112 proviso (LTCG on listed securities/ units without indexation)")
            {
                getossectioncode = "22";
            }
            else if (str == "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)")
            {
                getossectioncode = "21ciii";
            }
            else if (str == "115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency")
            {
                getossectioncode = "5A1ai";
            }
            else if (str == "115A(1)(a)(ii)- Interest received from govt/Indian Concerns recived in Foreign Currency")
            {
                getossectioncode = "5A1aii";
            }
            else if (str == "115A(1) (a)(iia) -Interest from Infrastructure Debt Fund")
            {
                getossectioncode = "5A1aiia";
            }
            else if (str == "115A(1) (a)(iiaa) -Interest as per Sec. 194LC")
            {
                getossectioncode = "5A1aiiaa";
            }
            else if (str == "115A(1) (a)(iiab) -Interest as per Sec. 194LD")
            {
                getossectioncode = "5A1aiiab";
            }
            else if (str == "115A(1)(a)(iiac)  -Interest as per Sec. 194LBA")
            {
                getossectioncode = "5A1aiiac";
            }
            else if (str == "115A(1) (a)(iii) - Income received in respect of units of UTI purchased in Foreign Currency")
            {
                getossectioncode = "5A1aiii";
            }
            else if (str == "Para E II of Part I of Ist Sch of FA - Income from royalty or technical services - Non-domestic company")
            {
                getossectioncode = "FA";
            }
            else if (str == "115A(1)(b)(A)- Income from royalty and technical services")
            {
                getossectioncode = "5A1bA";
            }
            else if (str == "115A(1)(b)(B) Income from royalty and technical services")
            {
                getossectioncode = "5A1bB";
            }
            else if (str == "115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident")
            {
                getossectioncode = "5AC1ab";
            }
            else if (str == "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident")
            {
                getossectioncode = "5AC1c";
            }
            else if (str == "115ACA(1)(a) - Income from GDR purchased in foreign currency -resident")
            {
                getossectioncode = "5ACA1a";
            }
            else if (str == "115ACA(1)(b) - LTCG arising from the transfer of GDR purchased in foreign currency -resident")
            {
                getossectioncode = "5ACA1b";
            }
            else if (str == "115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)")
            {
                getossectioncode = "5AD1i";
            }
            else if (str == "115AD(1)(i) -Income received by an FII in respect of bonds or government securities as per Sec 194LD")
            {
                getossectioncode = "5AD1iP";
            }
            else if (str == "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII")
            {
                getossectioncode = "5ADii";
            }
            else if (str == "115AD(1)(iii)-Long term capital gains by an FII")
            {
                getossectioncode = "5ADiii";
            }
            else if (str == "115B - Profits and gains of life insurance business")
            {
                getossectioncode = "5B";
            }
            else if (str == "115BB (Winnings from lotteries, puzzles, races, games etc.)")
            {
                getossectioncode = "5BB";
            }
            else if (str == "115BBA - Tax on non-residents sportsmen or sports associations")
            {
                getossectioncode = "5BBA";
            }
            else if (str == "115BBC - Anonymous donations")
            {
                getossectioncode = "5BBC";
            }
            else if (str == "115BBD-Tax on Dividend of an Indian Company from specified foreign Company")
            {
                getossectioncode = "5BBD";
            }
            else if (str == "115BBG -Tax on income from transfer of carbon credits")
            {
                getossectioncode = "5BBG";
            }
            else if (str == "115BBDA -Dividend income from domestic company")
            {
                getossectioncode = "5BBDA";
            }
            else if (str == "115BBF -Tax on income from patent")
            {
                getossectioncode = "5BBF";
            }
            else if (str == "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D")
            {
                getossectioncode = "5BBE";
            }
            else if (str == "115E(a) - Investment income")
            {
                getossectioncode = "5Ea";
            }
            else if (str == "115E(a)-LTCG on any asset other than a specified asset-non resident Indian")
            {
                getossectioncode = "5Eacg";
            }
            else if (str == "115E(b) - Income by way of long term capital gains")
            {
                getossectioncode = "5Eb";
            }
            else if (str == "DTAA - Double Taxation Avoidance Agreement")
            {
                // Labels from here down are further wordings, several of which reuse codes already
                // returned above. For example, "115AD (STCG for FIIs on securities where STT not
                // paid)" gives "5ADii", the same as the 115AD(1)(ii) label.
                getossectioncode = "DTAAOS";
            }
            else if (str == "115AD(1)(b)(ii)- Short term capital gains referred to in section 111A")
            {
                getossectioncode = "5AD1biip";
            }
            else if (str == "115AB (LTCG for non-resident on units referred in section115AB)")
            {
                getossectioncode = "5AB1b";
            }
            else if (str == "115AD (STCG for FIIs on securities where STT not paid)")
            {
                getossectioncode = "5ADii";
            }
            else if (str == "112(1)(c)(ii) (LTCG for non-resident on unlisted securities)")
            {
                getossectioncode = "21ciii";
            }
            else if (str == "115AC (LTCG for non-resident on bonds/GDR)")
            {
                getossectioncode = "5AC1ab";
            }
            else if (str == "115AD (LTCG for FII on securities)")
            {
                getossectioncode = "5ADiii";
            }
            else if (str == "115AC (Income of a non-resident from bonds or GDR purchased in foreign currency)")
            {
                getossectioncode = "5ACA1a";
            }
            else if (str == "115BBE (Income under section 68, 69, 69A, 69B, 69C or 69D)")
            {
                getossectioncode = "5BBE";
            }
            else if (str == "115A(b) (Income of a non-resident from Royalty)")
            {
                getossectioncode = "5A1bA";
            }
            else if (str == "115E(a) -Investment income")
            {
                getossectioncode = "5Ea";
            }
            else if (str == "115BBF -Tax on income from patent(Income from BP)")
            {
                getossectioncode = "5BBF_BP";
            }
            else if (str == "115BBG -Tax on income from transfer of carbon credits(Income from BP)")
            {
                getossectioncode = "5A1aiiac";
            }
            else
            {
                // Fallback for every unmatched label, so callers never receive null.
                getossectioncode = "Others";
            }
            return getossectioncode;
        }

        /// <summary>
        /// Treats an empty string as acceptable. It rejects any length other than ten and otherwise
        /// accepts only when the fifth character is numeric. No other character is examined.
        /// </summary>
        public static bool CheckPAN(string strPan)
        {
            bool checkpan = false;

            // An empty PAN passes, so a field left blank is not reported as invalid.
            if (Operators.CompareString(strPan, "", false) == 0)
                return true;
            if (strPan.Length != 10)
            {
                return false;
            }
            else
            {
                // Substring(4, 1) is the fifth character (zero-based index 4). If it is not
                // numeric, control falls through and the method returns false.
                if (Versioned.IsNumeric(strPan.Substring(4, 1)) == true)
                {
                    return true;
                }
            }

            return checkpan;
        }

        /// <summary>
        /// A stricter check than CheckPAN. Empty input passes and any length other than ten fails.
        /// Within the first five characters, positions 1, 3 and 5 (one-based) must be non-numeric.
        /// Characters 6 to 9 must form a number and the tenth must be non-numeric. Example:
        /// "ABCDE1234F" passes, while "1BCDE1234F" fails at position 1.
        /// </summary>
        public static bool ValidatePAN(string strPan)
        {
            bool validatepan = false;
            int i;

            if (Operators.CompareString(strPan, "", false) == 0)
                return true;
            if (strPan.Length != 10)
            {
                return false;
            }
            else
            {
                // Strings.Mid is one-based and the step is 2, so only positions 1, 3 and 5 are
                // tested. The first numeric one returns validatepan while it is still false.
                for (i = 1; i <= Strings.Left(strPan, 5).Length; i += 2)
                {
                    if (Information.IsNumeric(Strings.Mid(Strings.Left(strPan, 5), i, 1)) == true)
                    {
                        return validatepan;
                    }
                }
                // The non-short-circuit & evaluates both IsNumeric calls. Both must hold: "1234"
                // in positions 6 to 9 and a non-numeric last character.
                if (Information.IsNumeric(Strings.Mid(strPan, 6, 4)) == true & Information.IsNumeric(Strings.Right(strPan, 1)) == false)
                {
                    validatepan = true;
                }
            }

            return validatepan;
        }

        /// <summary>
        /// Picks a layout by the spread control's Name and writes fixed formulas into that
        /// control's active sheet. Most branches size their loops from NonEmptyRowCount and
        /// NonEmptyColumnCount, so the sheet must already hold its data rows and columns when this
        /// runs.
        /// </summary>
        public static void ApplyFormulae(ref FpSpread SpreadToApplyFormulae)
        {
            SheetView objView = new SheetView();
            objView = SpreadToApplyFormulae.ActiveSheet;
            // Every formula below is written in R1C1 notation, so this reference style must be set
            // before any formula is assigned.
            objView.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1;

            string spreadName = SpreadToApplyFormulae.Name;
            // A null Name becomes "", which matches no case. For that name, or any other unlisted
            // one, no formulas are written, but the sheet still stays in R1C1 style.
            switch (spreadName ?? "")
            {
                case "sprCGSetOffLOsses":
                    {
                        int I;
                        for (I = 0; I <= objView.NonEmptyRowCount - 1; I++)
                        {
                            // Rows 0, 6 and 7 are totals or header rows, so only their column-8
                            // formula is cleared.
                            if (I == 0 || (I >= 6 & I <= 7))
                            {
                                objView.Cells[I, 8].Formula = "";
                            }
                            else
                            {
                                objView.Cells[I, 8].Formula = "";
                                // From column 8, RC[-6] is column 2 and RC[-1] is column 7, so the
                                // cell holds column 2 minus columns 3 to 7, floored at 0. Example:
                                // 100 - 30 - 20 - 0 - 0 - 60 = -10, which shows 0.
                                objView.Cells[I, 8].Formula = "if((RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1])<0,0,(RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]))";
                            }
                        }

                        int J;
                        for (J = 0; J <= objView.NonEmptyColumnCount - 1; J++)
                        {
                            // & binds tighter than ||, so this reads (J from 0 to 2) or J equals
                            // 8. Those columns get no total formulas.
                            if (J >= 0 & J <= 2 || J == 8)
                            {
                                objView.Cells[6, J].Formula = "";
                                objView.Cells[7, J].Formula = "";
                            }
                            else
                            {
                                objView.Cells[6, J].Formula = "";
                                objView.Cells[7, J].Formula = "";
                                // Row 6 sums rows 1 to 5 of the same column. Row 7 is row 0 minus
                                // that sum, floored at 0.
                                objView.Cells[6, J].Formula = "SUM(R[-5]C:R[-1]C)";
                                objView.Cells[7, J].Formula = "if((R[-7]C-R[-1]C)<0,0,(R[-7]C-R[-1]C))";
                            }
                        }

                        break;
                    }

                case "sprSalary":
                    {
                        int I;
                        for (I = 0; I <= objView.NonEmptyRowCount - 1; I++)
                        {
                            // With c = NonEmptyColumnCount - 1, the last column gets column c-9
                            // plus columns c-4, c-3 and c-2, minus column c-1, floored at 0. The
                            // column and each cell are set on every pass. If the sheet has no
                            // non-empty rows, the loop does not run and nothing is written.
                            objView.Columns.Get(objView.NonEmptyColumnCount - 1).Formula = "";
                            objView.Columns.Get(objView.NonEmptyColumnCount - 1).Formula = "if((RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])<0,0,RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])";
                            objView.Cells[I, objView.NonEmptyColumnCount - 1].Formula = "";
                            objView.Cells[I, objView.NonEmptyColumnCount - 1].Formula = "if((RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])<0,0,RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])";
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        int I;
                        // Column 0 is skipped, so only the value columns from 1 on get the chain
                        // below. Row 16 is not written and stays an input.
                        for (I = 1; I <= objView.NonEmptyColumnCount - 1; I++)
                        {
                            objView.Cells[12, I].Formula = "";
                            objView.Cells[13, I].Formula = "";
                            objView.Cells[14, I].Formula = "";
                            objView.Cells[15, I].Formula = "";
                            objView.Cells[17, I].Formula = "";
                            objView.Cells[18, I].Formula = "";
                            // Chain within one column: row 12 = row 10 + row 11, row 13 = row 9 -
                            // row 12, row 14 = round(row 5 × row 13), row 15 = round(30% of row
                            // 14), row 17 = row 15 + row 16, row 18 = row 14 - row 17. Example:
                            // row 14 = 1000 gives row 15 = 300, and row 16 = 200 gives row 17 =
                            // 500 and row 18 = 500.
                            objView.Cells[12, I].Formula = "R[-2]C+R[-1]C";
                            objView.Cells[13, I].Formula = "R[-4]C-R[-1]C";
                            objView.Cells[14, I].Formula = "ROUND(R[-9]C*R[-1]C,0)";
                            objView.Cells[15, I].Formula = "ROUND(R[-1]C*(30/100),0)";
                            objView.Cells[17, I].Formula = "R[-2]C+R[-1]C";
                            objView.Cells[18, I].Formula = "R[-4]C-R[-1]C";
                        }

                        break;
                    }

                case "sprCurrYearSetoff":
                    {
                        string FormulaToApply = "";
                        int Z;
                        // Builds one term for each Z from 1 to n - 2, where n =
                        // NonEmptyColumnCount, with a minus sign before every term but the first.
                        // For n = 6 this gives "RC[-4]-RC[-3]-RC[-2]-RC[-1]": the first referenced
                        // column minus the next three.
                        for (Z = 1; Z <= objView.NonEmptyColumnCount - 2; Z++)
                            FormulaToApply = FormulaToApply + Interaction.IIf(Z == 1, "", "-").ToString() + "RC[-" + (objView.NonEmptyColumnCount - 1 - Z).ToString() + "]";
                        for (int I = 1; I <= objView.NonEmptyRowCount - 1; I++)
                        {
                            // The formula goes into column ColumnCount - 1, and the offsets count
                            // from there. The last two rows of RowCount are skipped because they
                            // hold the totals written below.
                            if (I != 0 && I != objView.RowCount - 1 && I != objView.RowCount - 2)
                            {
                                objView.Cells[I, objView.ColumnCount - 1].Formula = "";
                                objView.Cells[I, objView.ColumnCount - 1].Formula = "IF((" + FormulaToApply + ")<0,0," + FormulaToApply + ")";
                            }
                        }

                        int J;
                        for (J = 2; J <= objView.NonEmptyColumnCount - 2; J++)
                        {
                            objView.Cells[objView.NonEmptyRowCount - 2, J].Formula = "";
                            objView.Cells[objView.NonEmptyRowCount - 1, J].Formula = "";
                            // With m = NonEmptyRowCount, row m-2 sums rows 1 to m-3, and row m-1
                            // is row 0 minus that sum, floored at 0. Example: m = 10 gives
                            // SUM(R[-7]C:R[-1]C) (rows 1 to 7) in row 8 and R[-9]C-R[-1]C (row 0
                            // minus row 8) in row 9. FormulaToApply is reused here, so the row
                            // formula built above is overwritten.
                            objView.Cells[objView.NonEmptyRowCount - 2, J].Formula = "SUM(R[-" + (objView.NonEmptyRowCount - 3).ToString() + "]C:R[-1]C)";
                            FormulaToApply = "(R[-" + (objView.NonEmptyRowCount - 1).ToString() + "]C-R[-1]C)";
                            objView.Cells[objView.NonEmptyRowCount - 1, J].Formula = "IF(" + FormulaToApply + "<0,0," + FormulaToApply + ")";
                        }

                        break;
                    }

                case "sprBfCfLosses":
                    {
                        // Rows are counted from RowCount, not from the non-empty range, so the
                        // totals sit in fixed positions at the bottom of the sheet. Columns 0 and
                        // 1 are left untouched.
                        for (int I = 2; I <= objView.NonEmptyColumnCount - 1; I++)
                        {
                            objView.Cells[objView.RowCount - 4, I].Formula = "";
                            objView.Cells[objView.RowCount - 1, I].Formula = "";
                            // Row RowCount-4 sums the eight rows above it. The last row is that
                            // sum minus row RowCount-3 plus row RowCount-2. Example: with RowCount
                            // = 20, row 16 sums rows 8 to 15 and row 19 = row 16 - row 17 + row
                            // 18.
                            objView.Cells[objView.RowCount - 4, I].Formula = "SUM(R[-8]C:R[-1]C)";
                            objView.Cells[objView.RowCount - 1, I].Formula = "R[-3]C-R[-2]C+R[-1]C";
                        }

                        break;
                    }
            }
        }
    }
}
