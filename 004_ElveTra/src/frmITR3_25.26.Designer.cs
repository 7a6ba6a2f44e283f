using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        private void FillScheduleBP()
        {
            bool blnAdjBussList = false;
            double TotalIncomes = 0d;
            double TotalExpenses = 0d;
            double TotProfCash;
            double TotalDeemIncome33 = 0d;
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ";
            short i;
            DataTable dtBusinessProfDtls = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            DataTable dtBusinessAccountDtls = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            DataTable dtBussBssAddLess = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            DataTable dtBussAdjInfo = Connect.GetTable(TPITRMod1.strsql);
            if (dtBusinessProfDtls.Rows.Count > 0)
            {
                var loopTo = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                for (i = 0; i <= loopTo; i++)
                {
                    if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                    {
                        var withBlock = sprBusinessActivity_Sheet1;
                        withBlock.RowCount = checked(withBlock.RowCount + 1);
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBusinessProfDtls.Rows[i]["BusinessCode"].ToString();
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = Strings.Replace(dtBusinessProfDtls.Rows[i]["BusinessName"].ToString(), "–", "");
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = Strings.Replace(dtBusinessProfDtls.Rows[i]["BusinessNature"].ToString(), "–", "");
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 2].Text) > 75)
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = sprBusinessActivity_Sheet1.Cells[i, 2].Text.Substring(0, 75);
                    }
                    string strAuditSection;
                    strAuditSection = dtBusinessProfDtls.Rows[i]["AuditSection"].ToString();
                    if (Operators.CompareString(strAuditSection, "44AD", false) == 0)
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
                    }
                    else if (Operators.CompareString(strAuditSection, "44ADA", false) == 0)
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
                    }
                    else
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "NA";
                        if (Operators.CompareString(dtBusinessProfDtls.Rows[i]["Business"].ToString(), "44AE Details", false) == 0)
                        {
                            sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                            TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                            var dt = Connect.GetTable(TPITRMod1.strsql);
                            double totIncome44AEshown = 0d;
                            dtPL_44AE.Clear();
                            for (int Index = 0, loopTo1 = checked((short)(dt.Rows.Count - 1)); Index <= loopTo1; Index = checked((short)unchecked(Index + 1)))
                            {
                                var dr1 = dtPL_44AE.NewRow();
                                dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr1["AY"] = TPITRMod1.strAY;
                                dr1["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[118, 5].Tag);
                                dr1["col1"] = Strings.UCase(dt.Rows[Index]["Desc44AE"].ToString());
                                if (Operators.CompareString(dt.Rows[Index]["OwnedType"].ToString(), "Owned", false) == 0)
                                {
                                    dr1["col2"] = "OWN";
                                }
                                else if (Operators.CompareString(dt.Rows[Index]["OwnedType"].ToString(), "Leased", false) == 0)
                                {
                                    dr1["col2"] = "LEASE";
                                }
                                else if (Operators.CompareString(dt.Rows[Index]["OwnedType"].ToString(), "Hired", false) == 0)
                                {
                                    dr1["col2"] = "HIRED";
                                }
                                dr1["col3"] = Conversion.Val(dt.Rows[Index]["NoofTon"].ToString());
                                dr1["col4"] = Conversion.Val(dt.Rows[Index]["Months"].ToString());
                                if (Conversion.Val(dt.Rows[Index]["Income44AEShown"].ToString()) >= Conversion.Val(dt.Rows[Index]["Income44AE"].ToString()))
                                {
                                    dr1["col5"] = Conversion.Val(dt.Rows[Index]["Income44AEShown"].ToString());
                                    totIncome44AEshown += Conversion.Val(dt.Rows[Index]["Income44AEShown"].ToString());
                                }
                                else
                                {
                                    dr1["col5"] = Conversion.Val(dt.Rows[Index]["Income44AE"].ToString());
                                    totIncome44AEshown += Conversion.Val(Conversion.Val(dt.Rows[Index]["Income44AE"].ToString()));
                                }
                                dtPL_44AE.Rows.Add(dr1);
                            }

                            sprPLAccount_Sheet1.Cells[118, 6].Value = totIncome44AEshown;
                        }
                    }
                }

                bool incFirmdone;
                bool lichEckdone;
                double IncomeFirm;
                double IncomeAOP;
                short i2;
                incFirmdone = false;
                lichEckdone = false;
                IncomeFirm = 0d;
                IncomeAOP = 0d;
                var loopTo2 = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                for (i2 = 0; i2 <= loopTo2; i2 = checked((short)unchecked(i2 + 1)))
                {
                    if (Operators.CompareString(dtBusinessProfDtls.Rows[i2]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfDtls.Rows[i2]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
                    {
                        IncomeAOP += Conversion.Val(dtBusinessProfDtls.Rows[i2]["NetProfitLoss"].ToString());
                        IncomeFirm += 1d;
                    }

                    if (Conversion.Val(dtBusinessProfDtls.Rows[i2]["NetProfitLoss"].ToString()) == 0d & !lichEckdone & Operators.CompareString(dtBusinessProfDtls.Rows[i2]["BusOrProfNature"].ToString(), "LIC Agent", false) == 0)
                    {
                        TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
                        sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[69, 5].Value)) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
                        lichEckdone = true;
                    }
                }

                if (IncomeAOP > 0d)
                {
                    if (Interaction.MsgBox("Whether income from Firm/LLP are included in P/L account under the Business head?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        if (IncomeAOP > 0d & !incFirmdone)
                        {
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                            }

                            dt1 = new DataTable();
                            dt1 = Connect.GetTable(TPITRMod1.strsql);
                            if (dt1.Rows.Count > 0)
                            {
                                sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                            }

                            incFirmdone = true;
                        }
                    }
                    else
                    {
                        var loopTo3 = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                        for (i = 0; i <= loopTo3; i = checked((short)unchecked(i + 1)))
                        {
                            if (Conversion.Val(dtBusinessProfDtls.Rows[i]["NetProfitLoss"].ToString()) == 0d & !incFirmdone & (Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
                            {
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }
                                else
                                {
                                    TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }

                                dt1 = new DataTable();
                                dt1 = Connect.GetTable(TPITRMod1.strsql);
                                if (dt1.Rows.Count > 0)
                                {
                                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[67, 5].Value)) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[70, 5].Value)) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                                }

                                incFirmdone = true;
                            }
                        }
                    }
                }
                else
                {
                    var loopTo4 = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                    for (i = 0; i <= loopTo4; i = checked((short)unchecked(i + 1)))
                    {
                        if (Conversion.Val(dtBusinessProfDtls.Rows[i]["NetProfitLoss"].ToString()) == 0d & !incFirmdone & (Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
                        {
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                            }

                            dt1 = new DataTable();
                            dt1 = Connect.GetTable(TPITRMod1.strsql);
                            if (dt1.Rows.Count > 0)
                            {
                                sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[67, 5].Value)) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[70, 5].Value)) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                            }

                            incFirmdone = true;
                        }
                    }
                }

                var loopTo5 = checked((short)(dtBusinessAccountDtls.Rows.Count - 1));
                for (i = 0; i <= loopTo5; i = checked((short)unchecked(i + 1)))
                {
                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[67, 5].Value)) + Conversion.Val(dtBusinessAccountDtls.Rows[i]["AOPSalary"].ToString()));
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[70, 5].Value)) + Conversion.Val(dtBusinessAccountDtls.Rows[i]["AOPInterest"].ToString()));
                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[69, 5].Value)) + Conversion.Val(dtBusinessAccountDtls.Rows[i]["AOPCommission"].ToString()));
                }

                double SpecSum = 0;
                double SpecfdSum = 0;
                short i3, i4;
                for (i3 = 0, i4 = checked((short)(dtBusinessProfDtls.Rows.Count - 1)); i3 <= i4; i3 = checked((short)unchecked(i3 + 1)))
                {
                    if (Operators.CompareString(dtBusinessProfDtls.Rows[i3]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                    {
                        SpecSum = SpecSum + Conversion.Val(dtBusinessProfDtls.Rows[i3]["NetProfitLoss"].ToString());
                    }
                    else if (Operators.CompareString(dtBusinessProfDtls.Rows[i3]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
                    {
                        SpecfdSum = SpecfdSum + Conversion.Val(dtBusinessProfDtls.Rows[i3]["NetProfitLoss"].ToString());
                    }
                }

                if (SpecSum != 0d | SpecfdSum != 0d)
                {
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        int loopTo6;
                        for (i3 = 0, loopTo6 = checked((int)Math.Round(unchecked(dtBusinessProfDtls.Rows.Count - 1d))); i3 <= loopTo6; i3 = checked((short)unchecked(i3 + 1)))
                        {
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dtBusinessProfDtls.Rows[i3]["NetProfitLoss"].ToString()));
                        }

                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(SpecSum);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(SpecfdSum);
                        sprSchBP_Sheet1.Cells[103, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                        sprSchBP_Sheet1.Cells[108, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        DataRow[] dr1;
                        dr1 = dtBusinessProfDtls.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");

                        foreach (var dr1Row in dr1)
                        {
                            var dr = dr1Row;
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dr["NetProfitLoss"].ToString()));
                        }

                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[2, 5].Value)) != 0d)
                        {
                            sprSchBP_Sheet1.Cells[103, 5].Text = Conversions.ToString(SpecSum);
                        }
                        else if (SpecSum > 0d)
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(SpecSum);
                        }
                        else if (SpecSum < 0d)
                        {
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(-SpecSum);
                        }

                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[3, 5].Value)) != 0d)
                        {
                            sprSchBP_Sheet1.Cells[108, 5].Text = Conversions.ToString(SpecfdSum);
                        }
                        else if (SpecfdSum > 0d)
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(SpecfdSum);
                        }
                        else if (SpecfdSum < 0d)
                        {
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(-SpecfdSum);
                        }
                    }
                }
                else
                {
                    int loopTo7;
                    for (i3 = 0, loopTo7 = checked((int)Math.Round(unchecked(dtBusinessProfDtls.Rows.Count - 1d))); i3 <= loopTo7; i3 = checked((short)unchecked(i3 + 1)))
                    {
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dtBusinessProfDtls.Rows[i3]["NetProfitLoss"].ToString()));
                    }
                }

                var loopTo8 = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                for (i = 0; i <= loopTo8; i = checked((short)unchecked(i + 1)))
                {
                    if (!(Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0 | Operators.CompareString(dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) == 0))
                    {
                        double AdjBusProfit;
                        AdjBusProfit = 0d;
                        string strBussType;
                        strBussType = dtBusinessProfDtls.Rows[i]["Business"].ToString();
                        if (Operators.CompareString(strBussType, "44AD Details", false) == 0)
                        {
                            string strbusNature;
                            strbusNature = dtBusinessProfDtls.Rows[i]["BusOrProfNature"].ToString().Trim();
                            if (Operators.CompareString(strbusNature, "Civil Construction (Contractor)", false) == 0)
                            {
                                int Index;
                                var loopTo9 = checked(dtBusinessAccountDtls.Rows.Count - 1);
                                for (Index = 0; Index <= loopTo9; Index = checked(Index + 1))
                                {
                                    if (Operators.CompareString(dtBusinessAccountDtls.Rows[Index]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                    {
                                        AdjBusProfit = AdjBusProfit + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["DeemedProfit"].ToString()) + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["Account6per"].ToString());
                                    }
                                }
                            }
                            else if (Operators.CompareString(strbusNature, "LIC Agent", false) == 0)
                            {
                                TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' And BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"].ToString();
                                AdjBusProfit = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
                            }
                            else if (Operators.CompareString(strbusNature, "Agents of Govt. Bonds & Securities", false) == 0)
                            {
                                int Index;
                                var loopTo10 = checked(dtBusinessAccountDtls.Rows.Count - 1);
                                for (Index = 0; Index <= loopTo10; Index = checked(Index + 1))
                                {
                                    if (Operators.CompareString(dtBusinessAccountDtls.Rows[Index]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                    {
                                        AdjBusProfit = AdjBusProfit + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["GovtAgentIncome"].ToString());
                                    }
                                }
                            }
                            else
                            {
                                int Index;
                                var loopTo11 = checked(dtBusinessAccountDtls.Rows.Count - 1);
                                for (Index = 0; Index <= loopTo11; Index = checked(Index + 1))
                                {
                                    if (Operators.CompareString(dtBusinessAccountDtls.Rows[Index]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                    {
                                        AdjBusProfit = AdjBusProfit + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["DeemedProfit"].ToString()) + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["Account6per"].ToString());
                                    }
                                }
                            }

                            blnAdjBussList = true;
                        }
                        else if (Operators.CompareString(strBussType, "44ADA Details", false) == 0)
                        {
                            int Index;
                            var loopTo12 = checked(dtBusinessAccountDtls.Rows.Count - 1);
                            for (Index = 0; Index <= loopTo12; Index = checked(Index + 1))
                            {
                                if (Operators.CompareString(dtBusinessAccountDtls.Rows[Index]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    AdjBusProfit = AdjBusProfit + Conversion.Val(dtBusinessAccountDtls.Rows[Index]["DeemedProfit"].ToString());
                                }
                            }

                            blnAdjBussList = true;
                        }
                        else if (Operators.CompareString(strBussType, "44AF Details", false) == 0)
                        {
                            blnAdjBussList = true;
                        }
                        else if (Operators.CompareString(strBussType, "44AE Details", false) == 0)
                        {
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"].ToString();
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"].ToString();
                            }

                            AdjBusProfit = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
                            blnAdjBussList = true;
                        }

                        double NetProfit = 0d;
                        if (blnAdjBussList)
                        {
                            double BussPLNetProfitLossProfit;
                            BussPLNetProfitLossProfit = Conversion.Val(dtBusinessProfDtls.Rows[i]["NetProfitLoss"].ToString());
                            int Index;
                            var loopTo13 = checked(dtBussBssAddLess.Rows.Count - 1);
                            for (Index = 0; Index <= loopTo13; Index = checked(Index + 1))
                            {
                                if (Operators.CompareString(dtBussBssAddLess.Rows[Index]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBussBssAddLess.Rows[Index]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    NetProfit += Conversion.Val(dtBussBssAddLess.Rows[Index]["AddLessAmt"].ToString());
                                }
                            }

                            int Index1;
                            var loopTo14 = checked(dtBussBssAddLess.Rows.Count - 1);
                            for (Index1 = 0; Index1 <= loopTo14; Index1 = checked(Index1 + 1))
                            {
                                if (Operators.CompareString(dtBussBssAddLess.Rows[Index1]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBussBssAddLess.Rows[Index1]["BussSrNo"].ToString(), dtBusinessProfDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    NetProfit -= Conversion.Val(dtBussBssAddLess.Rows[Index1]["AddLessAmt"].ToString());
                                }
                            }

                            if (BussPLNetProfitLossProfit + NetProfit >= AdjBusProfit)
                            {
                                string strBussType1;
                                strBussType1 = dtBusinessProfDtls.Rows[i]["Business"].ToString();
                                if (Operators.CompareString(strBussType1, "44AD Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)) + (BussPLNetProfitLossProfit + NetProfit));
                                }
                                else if (Operators.CompareString(strBussType1, "44ADA Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)) + (BussPLNetProfitLossProfit + NetProfit));
                                }
                                else if (Operators.CompareString(strBussType1, "44AE Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)) + (BussPLNetProfitLossProfit + NetProfit));
                                }
                            }
                            else
                            {
                                string strBussType1;
                                strBussType1 = dtBusinessProfDtls.Rows[i]["Business"].ToString();
                                if (Operators.CompareString(strBussType1, "44AD Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)) + AdjBusProfit);
                                }
                                else if (Operators.CompareString(strBussType1, "44ADA Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)) + AdjBusProfit);
                                }
                                else if (Operators.CompareString(strBussType1, "44AE Details", false) == 0)
                                {
                                    sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)) + AdjBusProfit);
                                }
                            }
                        }

                        blnAdjBussList = false;
                    }
                }

                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value))));
                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value))));
                sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value))));
                sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)));
                sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)));
                sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)));
                if (dtBussBssAddLess.Rows.Count > 0)
                {
                    short i6, i7;
                    for (i6 = 0, i7 = checked((short)(dtBussBssAddLess.Rows.Count - 1)); i6 <= i7; i6 = checked((short)unchecked(i6 + 1)))
                    {
                        string strAddLess;
                        strAddLess = dtBussBssAddLess.Rows[i6]["AddLessDesc"].ToString().Trim();
                        switch (strAddLess ?? "")
                        {
                            case "Depreciation debited to P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable as per Income Tax act":
                                {
                                    sprSchBP_Sheet1.Cells[44, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                {
                                    sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                    break;
                                }

                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double OtherSrcDeventDIvd;
                                    OtherSrcDeventDIvd = Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    dtBP_IncCredited.Clear();
                                    var drIncCredited = dtBP_IncCredited.NewRow();
                                    drIncCredited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drIncCredited["AY"] = TPITRMod1.strAY;
                                    drIncCredited["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
                                    drIncCredited["col1"] = "Dividend Income";
                                    drIncCredited["col2"] = OtherSrcDeventDIvd;
                                    dtBP_IncCredited.Rows.Add(drIncCredited);
                                    double OtherSrcDeventother;
                                    OtherSrcDeventother = Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    drIncCredited = dtBP_IncCredited.NewRow();
                                    drIncCredited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drIncCredited["AY"] = TPITRMod1.strAY;
                                    drIncCredited["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
                                    drIncCredited["col1"] = "Other than Dividend Income";
                                    drIncCredited["col2"] = OtherSrcDeventother;
                                    dtBP_IncCredited.Rows.Add(drIncCredited);
                                    sprSchBP_Sheet1.Cells[7, 5].Value = OtherSrcDeventDIvd + OtherSrcDeventother;
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P&L A/c considered under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString()));
                                    sprSchBP_Sheet1.Cells[32, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                    sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                    sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Exempt Income included  in P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[26, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[27, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    DataRow[] aDataRow = dtBussAdjInfo.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    dtBP_Exempt.Clear();
                                    foreach (var dr in aDataRow)
                                    {
                                        var dr1 = dtBP_Exempt.NewRow();
                                        dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr1["AY"] = TPITRMod1.strAY;
                                        dr1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 3].Tag);
                                        dr1["col1"] = dr["Description"].ToString();
                                        dr1["col2"] = Conversion.Val(dr["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(dr1);
                                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 5].Value)) + Conversion.Val(dr["Amount"].ToString());
                                    }

                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income":
                                {
                                    sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                {
                                    sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                    sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[39, 5].Value)));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                {
                                    sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                {
                                    sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                {
                                    sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                {
                                    sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                {
                                    sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                    break;
                                }

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                {
                                    sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                    break;
                                }

                            case "Deemed income u/s 41":
                                {
                                    sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                    sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[54, 5].Value));
                                    break;
                                }

                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    TotalDeemIncome33 = 0d;
                                    DataRow[] as33;
                                    as33 = dtBussAdjInfo.Select("SectionName = '33'", "");
                                    foreach (var as33Row in as33)
                                    {
                                        var dr = as33Row;
                                        string DesDeemed;
                                        DesDeemed = dr["Description"].ToString();
                                        switch (DesDeemed ?? "")
                                        {
                                            case "Deemed Income u/s 32AD":
                                                {
                                                    sprSchBP_Sheet1.Cells[55, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 33AB":
                                                {
                                                    sprSchBP_Sheet1.Cells[56, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 33ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[57, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[58, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABB":
                                                {
                                                    sprSchBP_Sheet1.Cells[59, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed Income u/s 40A(3A)":
                                                {
                                                    sprSchBP_Sheet1.Cells[60, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 72A":
                                                {
                                                    sprSchBP_Sheet1.Cells[61, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 80HHD":
                                                {
                                                    sprSchBP_Sheet1.Cells[62, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 80-IA":
                                                {
                                                    sprSchBP_Sheet1.Cells[63, 5].Text = dr["Amount"].ToString();
                                                    TotalDeemIncome33 += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }
                                        }
                                    }

                                    sprSchBP_Sheet1.Cells[64, 5].Text = Conversions.ToString(TotalDeemIncome33);
                                    break;
                                }

                            case "Deemed income under section 43CA":
                                {
                                    sprSchBP_Sheet1.Cells[65, 5].Text = Conversions.ToString(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'"));
                                    break;
                                }

                            case "Deduction allowable u/s 32(1)(iii)":
                                {
                                    sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'"));
                                    break;
                                }

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                    break;
                                }

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[78, 5].Text = Conversions.ToString(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                    break;
                                }

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[105, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[104, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[81, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    if (Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[81, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[73, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    if (Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[73, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            case "Income of the prior period credited to the profit and loss account":
                                {
                                    if (Operators.ConditionalCompareObjectEqual(dtBussBssAddLess.Rows[i6]["AddLessType"], "Add", false))
                                    {
                                        TotalIncomes = TotalIncomes + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        TotalExpenses = TotalExpenses + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }

                                    TotProfCash = TotalIncomes - TotalExpenses;
                                    sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(TotProfCash);
                                    break;
                                }

                            case "Expenditure of the prior period debited to the profit and loss account":
                                {
                                    if (Operators.ConditionalCompareObjectEqual(dtBussBssAddLess.Rows[i6]["AddLessType"], "Less", false))
                                    {
                                        TotalExpenses = TotalExpenses + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        TotalIncomes = TotalIncomes + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }

                                    TotProfCash = TotalIncomes - TotalExpenses;
                                    sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(TotProfCash);
                                    break;
                                }

                            case "Deduction in accordance with section 35AD":
                                {
                                    sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[112, 5].Value)) + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString()));
                                    break;
                                }

                            default:
                                {
                                    if (Operators.CompareString(dtBussBssAddLess.Rows[i6]["AddLessType"].ToString(), "Add", false) == 0)
                                    {
                                        TotalIncomes = TotalIncomes + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }
                                    else if (Operators.CompareString(dtBussBssAddLess.Rows[i6]["AddLessType"].ToString(), "Less", false) == 0)
                                    {
                                        TotalExpenses = TotalExpenses + Conversion.Val(dtBussBssAddLess.Rows[i6]["AddLessAmt"].ToString());
                                    }

                                    break;
                                }
                        }
                    }

                    sprSchBP_Sheet1.Cells[66, 5].Text = Conversions.ToString(TotalIncomes);
                    sprSchBP_Sheet1.Cells[80, 5].Text = Conversions.ToString(TotalExpenses);
                }

                if (SpecSum != 0d | SpecfdSum != 0d)
                {
                    var loopTo15 = checked((short)(dtBusinessProfDtls.Rows.Count - 1));
                    for (i = 0; i <= loopTo15; i = checked((short)unchecked(i + 1)))
                    {
                        if (Operators.ConditionalCompareObjectEqual(dtBusinessProfDtls.Rows[i]["BusOrProfNature"], "Speculation Business", false))
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[104, 5].Value)) + Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"]).ToString()));
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[105, 5].Value)) + Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"]).ToString()));
                        }
                        else if (Operators.ConditionalCompareObjectEqual(dtBusinessProfDtls.Rows[i]["BusOrProfNature"], "Specified Business", false))
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[109, 5].Value)) + Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"]).ToString()));
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[110, 5].Value)) + Conversion.Val(dtBussBssAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusinessProfDtls.Rows[i]["SrNo"]).ToString()));
                        }
                    }
                }

                sprSchBP_Change(null, null);
            }

            for (int Index = 0, loopTo16 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '37'", "").Length - 1d))); Index <= loopTo16; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '37'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Expenditure of capital nature":
                        {
                            sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[38, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure of personal nature":
                        {
                            sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[39, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[40, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[41, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure by way of penalty or fine":
                        {
                            sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[42, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any other penalty or fine":
                        {
                            sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[43, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[44, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of any liability of a contingent nature":
                        {
                            sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[45, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any other amount not allowable u/s 37":
                        {
                            sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[46, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            for (int Index = 0, loopTo17 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '36'", "").Length - 1d))); Index <= loopTo17; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '36'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        {
                            sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Premium paid for insurance on the health of employees":
                        {
                            sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        {
                            sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any amount of interest paid in respect of borrowed capital":
                        {
                            sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of discount on zero coupon bond":
                        {
                            sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to a reconginsed providend fund":
                        {
                            sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved superannuation fund":
                        {
                            sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        {
                            sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved graduity":
                        {
                            sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to any other fund":
                        {
                            sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        {
                            sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Provision for bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount transfer to any special reserve":
                        {
                            sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        {
                            sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        {
                            sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        {
                            sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            for (int Index = 0, loopTo18 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '40'", "").Length - 1d))); Index <= loopTo18; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '40'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount paid as wealth tax":
                        {
                            sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[78, 5].Value));
            for (int Index = 0, loopTo19 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '40A'", "").Length - 1d))); Index <= loopTo19; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '40A'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[62, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Provision for payment of gradiuty":
                        {
                            sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[65, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            for (int Index = 0, loopTo20 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '43B disallowable'", "").Length - 1d))); Index <= loopTo20; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '43B disallowable'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[82, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[87, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            for (int Index = 0, loopTo21 = checked((int)Math.Round(unchecked(dtBussAdjInfo.Select("SectionName = '43B Allowable'", "").Length - 1d))); Index <= loopTo21; Index = checked(Index + 1))
            {
                var dr1 = dtBussAdjInfo.Select("SectionName = '43B Allowable'", "")[Index];
                switch (dr1["Description"].ToString() ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[74, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[76, 4].Value)) + Conversion.Val(dr1["Amount"].ToString());
                            break;
                        }
                }
            }

            DataRow[] drcolECollec;
            drcolECollec = dtBussAdjInfo.Select("SectionName in ('10A','10AA')", "");
            short J = 0;
            var loopTo22 = drcolECollec.Length;
            for (int Index = 0; Index < loopTo22; Index = checked(Index + 1))
            {
                var dr1 = drcolECollec[Index];
                if (J >= checked(sprSch10AA_Sheet1.RowCount - 1))
                {
                    var withBlock1 = sprSch10AA_Sheet1;
                    withBlock1.RowCount = checked(withBlock1.RowCount + 1);
                }

                sprSch10AA_Sheet1.Cells[J, 0].Value = dr1["Description"].ToString();
                sprSch10AA_Sheet1.Cells[J, 1].Value = Conversion.Val(dr1["Amount"].ToString());
                J = checked((short)(J + 1));
            }

            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdjInfo.Clear();
            dtBussAdjInfo = Connect.GetTable(TPITRMod1.strsql);
            short i8;
            var loopTo23 = checked((short)(dtBussAdjInfo.Rows.Count - 1));
            for (i8 = 0; i8 <= loopTo23; i8 = checked((short)unchecked(i8 + 1)))
            {
                if (i8 >= checked(sprSchICDS_Sheet1.RowCount - 1))
                {
                    var withBlock2 = sprSchICDS_Sheet1;
                    withBlock2.RowCount = checked(withBlock2.RowCount + 1);
                }

                sprSchICDS_Sheet1.Cells[i8, 0].Text = dtBussAdjInfo.Rows[i8]["ICDSDesc"].ToString();
                sprSchICDS_Sheet1.Cells[i8, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Rows[i8]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[i8, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Rows[i8]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[i8, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Rows[i8]["ICDSNetEffect"].ToString()));
            }

            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null);
            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdjInfo = new DataTable();
            dtBussAdjInfo = Connect.GetTable(TPITRMod1.strsql);
            short i9;
            var loopTo24 = checked((short)(dtBussAdjInfo.Rows.Count - 1));
            for (i9 = 0; i9 <= loopTo24; i9 = checked((short)unchecked(i9 + 1)))
            {
                if (i9 >= checked(sprGST_Sheet1.RowCount - 1))
                {
                    var withBlock3 = sprGST_Sheet1;
                    withBlock3.RowCount = checked(withBlock3.RowCount + 1);
                }

                sprGST_Sheet1.Cells[i9, 0].Text = dtBussAdjInfo.Rows[i9]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[i9, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjInfo.Rows[i9]["GSTAmt"].ToString()));
            }

            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = dt1.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = dt1.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = dt1.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = dt1.Rows[0]["AgregateExp"].ToString();
            }

            dt1.Dispose();
        }
    }
}
