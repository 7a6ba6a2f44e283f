/*
 * Gathers Form 3CD audit-report totals for one assessee and assessment year from database tables
 * so they can be checked against each other. Every query is built from the shared
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY values. Each query is stored in the shared
 * TPITRMod1.strsql before Connect runs it. Both values must therefore be set before construction
 * or any call, and strsql holds only the last query afterwards. Methods returning double run one
 * or two queries and convert the result with Conversion.Val. The void methods instead fill public
 * fields that callers read afterwards. Section 43B rows are loaded once in the constructor and
 * filtered in memory by Clause26Aa_Ba.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;

namespace ElveTra
{

    public class clsAuditReportValidation
    {
        /// <summary>
        /// Amount by which employee contributions received exceed the amounts actually paid,
        /// totalled over all rows by Clause20B.
        /// </summary>
        public double dblDiffReceived_Paid;
        /// <summary>
        /// Filled from the first matching Form3CDMain row by Clause20i, which resets them to 0
        /// first.
        /// </summary>
        public double dbl21i;
        public double dbl21biv;
        public double dbl21bv;
        public double dbl21bvi;
        public double dbl21e;
        public double dbl21f;
        public double dbl22;
        /// <summary>
        /// Total contributions received whose actual payment date falls strictly after the due
        /// date. Clause20B sets this.
        /// </summary>
        public double dblAfterDueDate;
        /// <summary>
        /// Running totals per nature of debited expenditure. Clause21ia adds to these and never
        /// resets them.
        /// </summary>
        public double dblCapExp;
        public double dblPerExp;
        public double dblAdvExp;
        public double dblEntranceExp;
        public double dblClubExp;
        public double dblViolationLawExp;
        public double dblOthPenaltyExp;
        public double dblProhibitedExp;
        /// <summary>
        /// Section 43B rows as they stood at construction. Clause26Aa_Ba filters this copy, so rows
        /// saved afterwards are seen only by a new instance.
        /// </summary>
        DataTable dtClause26;
        /// <summary>
        /// The query runs here, so the assessee number and year must already be set in TPITRMod1
        /// when the object is created.
        /// </summary>
        public  clsAuditReportValidation()
        {
            dtClause26 = new DataTable();
            TPITRMod1.strsql = "Select Clause,SectionName,Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            dtClause26 = Connect.GetTable(TPITRMod1.strsql);
        }


        public double Clause16A()
        {

            TPITRMod1.strsql = "select sum(Amount) from Form3CDItemSection28 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";

            // Conversion.Val reads only the leading number in the text. For example, "1500.50"
            // gives 1500.5, and text with no leading digits gives 0.
            double Clause16A = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause16A;
        }



        /// <summary>
        /// Follows the same sum-and-Val pattern as Clause16A, over credit drawback rows.
        /// </summary>
        public double Clause16B()
        {
            TPITRMod1.strsql = "select sum(Amount) from Form3CDCreditDrawbacks where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";

            double Clause16B = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());

            return Clause16B;
        }

        /// <summary>
        /// Follows the same pattern, over escalation claim rows.
        /// </summary>
        public double Clause16C()

        {
            TPITRMod1.strsql = "select sum(Amount) from Form3CDEscalationClaims where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";

            double Clause16C = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());

            return Clause16C;
        }



        /// <summary>
        /// Follows the same pattern, over other items of income.
        /// </summary>
        public double Clause16D()
        {

            TPITRMod1.strsql = "select sum(Amount) from Form3CDOtherItemOfIncome where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";

            double Clause16D = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());

            return Clause16D;
        }




        /// <summary>
        /// Follows the same pattern, over capital receipt rows.
        /// </summary>
        public double Clause16E()
        {
            TPITRMod1.strsql = "select sum(Amount) from Form3CDCapitalReceipt where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";

            double Clause16E = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());

            return Clause16E;
        }







        /// <summary>
        /// Total of sums paid to employees, found by the same single-sum pattern.
        /// </summary>
        public double Clause20A()
        {

            TPITRMod1.strsql = "Select sum(Amount) From Form3CDSumPaidToEmployees Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            double Clause20A = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause20A;
        }


        /// <summary>
        /// Works row by row in memory rather than summing in SQL, because each row needs its own
        /// date and amount checks. Both totals are zeroed first, so calling again recomputes them
        /// instead of adding to them.
        /// </summary>
        public void Clause20B()
        {
            dblDiffReceived_Paid = 0;
            dblAfterDueDate = 0;
            TPITRMod1.strsql = "Select  SumReceived,DueDateForPayment,ActualAmountPaid,ActualDateOfPayment From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            DataTable dtClause = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 0; i <= dtClause.Rows.Count - 1; i++)
            {
                // A row counts as late only when both dates parse and payment is strictly later
                // than the due date; a same-day payment is on time. For example, due 15 June and
                // paid 20 June with SumReceived 1000 adds 1000.
                if (Information.IsDate(dtClause.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dtClause.Rows[i]["DueDateForPayment"].ToString()))
                {
                    if (DateTime.Compare(Convert.ToDateTime(dtClause.Rows[i]["ActualDateOfPayment"].ToString()), Convert.ToDateTime(dtClause.Rows[i]["DueDateForPayment"].ToString())) > 0)
                        dblAfterDueDate = dblAfterDueDate + Convert.ToDouble(dtClause.Rows[i]["SumReceived"].ToString());
                }


                // Only shortfalls count. Received 1000 and paid 800 adds 200, while an overpayment
                // adds nothing rather than offsetting other rows.
                if (Conversion.Val(dtClause.Rows[i]["SumReceived"].ToString()) > Conversion.Val(dtClause.Rows[i]["ActualAmountPaid"].ToString()))
                    dblDiffReceived_Paid = dblDiffReceived_Paid + Conversion.Val(dtClause.Rows[i]["SumReceived"].ToString()) - Conversion.Val(dtClause.Rows[i]["ActualAmountPaid"].ToString());

            }

        }


        /// <summary>
        /// Reads one row only: when several rows match, the first is used. When none match, the
        /// fields keep the zeros set here.
        /// </summary>
        public void Clause20i()
        {
            dbl21i = 0;
            dbl21biv = 0;
            dbl21bv = 0;
            dbl21bvi = 0;
            dbl21e = 0;
            dbl21f = 0;
            dbl22 = 0;
            TPITRMod1.strsql = "Select txt21i,txt21biv,txt21bv,txt21e,txt21f,txt22 From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            DataTable dtClause21 = Connect.GetTable(TPITRMod1.strsql);

            if (dtClause21.Rows.Count > 0)
            {
                dbl21i = Conversion.Val(dtClause21.Rows[0]["txt21i"].ToString());
                dbl21bv = Conversion.Val(dtClause21.Rows[0]["txt21biv"].ToString());
                dbl21bvi = Conversion.Val(dtClause21.Rows[0]["txt21bv"].ToString());
                dbl21e = Conversion.Val(dtClause21.Rows[0]["txt21e"].ToString());
                dbl21f = Conversion.Val(dtClause21.Rows[0]["txt21f"].ToString());
                dbl22 = Conversion.Val(dtClause21.Rows[0]["txt22"].ToString());
            }
            dtClause21.Dispose();
        }





        /// <summary>
        /// Upper-cases Nature before matching, so letter case may differ, but the text must
        /// otherwise equal a case label exactly, including punctuation. Unmatched natures are
        /// skipped. Amounts add onto the fields' current values, which start at 0 only on a new
        /// instance, so a second call adds the same rows again.
        /// </summary>
        public void Clause21ia()
        {
            TPITRMod1.strsql = "Select Nature,Amount From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            DataTable dtClause21a = Connect.GetTable(TPITRMod1.strsql);
            for (short i = 0; i <= (short)(dtClause21a.Rows.Count - 1); i++)
            {
                switch (Strings.UCase(dtClause21a.Rows[(int)i]["Nature"].ToString()))
                {
                    case "CAPITAL EXPENDITURE":
                        {
                            dblCapExp = dblCapExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "PERSONAL EXPENDITURE":
                        {
                            dblPerExp = dblPerExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "ADVERTISEMENT EXPENDITURE IN ANY SOUVENIR, BROCHURE, TRACT, PAMPHLET OR THE LIKE PUBLISHED BY POLITICAL PARTY":
                        {
                            dblAdvExp = dblAdvExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "EXPENDITURE INCURRED AT CLUBS BEING ENTRANCE FEES AND SUBSCRIPTIONS":
                        {
                            dblEntranceExp = dblEntranceExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "EXPENDITURE INCURRED AT CLUBS BEING COST FOR CLUB SERVICES AND FACILITIES USED.":
                        {
                            dblClubExp = dblClubExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "EXPENDITURE BY WAY OF PENALTY OR FINE FOR VIOLATION OF ANY LAW FOR THE TIME BEING FORCE":
                        {
                            dblViolationLawExp = dblViolationLawExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "EXPENDITURE BY WAY OF ANY OTHER PENALTY OR FINE NOT COVERED ABOVE":
                        {
                            dblOthPenaltyExp = dblOthPenaltyExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }

                    case "EXPENDITURE INCURRED FOR ANY PURPOSE WHICH IS AN OFFENCE OR WHICH IS PROHIBITED BY LAW":
                        {
                            dblProhibitedExp = dblProhibitedExp + Conversion.Val(dtClause21a.Rows[(int)i]["Amount"].ToString());
                            break;
                        }
                }
            }
        }



        /// <summary>
        /// Adds the tax-not-deducted total to the deducted-not-paid total. For example, 5000 and
        /// 2000 give 7000.
        /// </summary>
        public double Clause21bia_bib()

        {

            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21Biai = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxDeductedNotPaid Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            Clause21Biai = Clause21Biai + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21Biai;
        }




        /// <summary>
        /// Combines the two 40a(ii) tables in the same way as Clause21bia_bib.
        /// </summary>
        public double Clause21biia_biib()

        {

            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY.ToString() + "'";
            double Clause21Biia = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxDeductedNotPaid Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY.ToString() + "'";
            Clause21Biia = Clause21Biia + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21Biia;
        }




        /// <summary>
        /// Unlike the sum queries, this selects all columns. The value added from each table is
        /// whatever Connect.Getsqlvalue returns for that result, converted by Val.
        /// </summary>
        public double Clause21biiia_biiib()
        {
            double Clause21biiia_biiib = 0;
            TPITRMod1.strsql = "Select * From Form3CD21iiiA Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            Clause21biiia_biiib = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());

            TPITRMod1.strsql = "Select * From Form3CD21iiib Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            Clause21biiia_biiib = Clause21biiia_biiib + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21biiia_biiib;
        }




        /// <summary>
        /// Total inadmissible payments under 40(a), found by a single sum.
        /// </summary>
        public double Clause21bvii()

        {

            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CDAmountInadmissible40a Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21Bvii = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21Bvii;
        }



        /// <summary>
        /// Total of inadmissible amounts from the 40(b)/40(ba) table.
        /// </summary>
        public double Clause21C()

        {

            TPITRMod1.strsql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21C = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21C;
        }

        /// <summary>
        /// Total disallowed amounts from the 40A(3) table.
        /// </summary>
        public double Clause21da()

        {

            TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21Da = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21Da;
        }


        public double Clause21g()

        {
            // CLAUSE 21G LIABILITY
            TPITRMod1.strsql = "Select sum(Amount) From Form3CDLiabilityofContingentNature Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21G = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21G;
        }




        /// <summary>
        /// Sums Amount over the cached rows whose Clause equals strClause exactly and whose
        /// SectionName contains strSec anywhere. For example, strSec "43B" also matches "Sec
        /// 43B(b)". Returns 0 when the cache is empty or nothing matches.
        /// </summary>
        public double Clause26Aa_Ba(string strClause, string strSec)
        {
            double Clause26Aa_Ba;

            double dblAmt26Aa = 0;
            if (dtClause26.Rows.Count > 0)
            {
                DataRow[] foundRows26Aa;

                foundRows26Aa = dtClause26.Select("Clause='" + strClause + "' and SectionName Like ('%" + strSec + "%')");
                for (int i = 0; i < foundRows26Aa.Length; i++)
                {
                    DataRow row26Aa = foundRows26Aa[i];
                    dblAmt26Aa = dblAmt26Aa + Conversion.Val(row26Aa["Amount"].ToString());
                }
            }
            Clause26Aa_Ba = dblAmt26Aa;
            return Clause26Aa_Ba;
        }



        public double Clause25()

        {
            // Clause 25 Profit Under Section 41
            TPITRMod1.strsql = "Select * From Form3CDProfitSection41 Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            // This query selects all columns, so the result depends on what Getsqlvalue returns
            // for that row set, converted by Val.
            var Clause25 = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause25;
        }




        /// <summary>
        /// Total of deductions inadmissible under 14A, found by a single sum.
        /// </summary>
        public double Clause21H()

        {
            TPITRMod1.strsql = "Select sum(Amount) From Form3CDDeductionInadmissible14A Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
            var Clause21H = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            return Clause21H;
        }
    }

}
