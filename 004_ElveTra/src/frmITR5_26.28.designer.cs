using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
	    private void FillScheduleBP()
	    {
	        double dblInterest = 0, dblSalary = 0, dblEncome44AE = 0, dblSalAllowable = 0, dblSalPartner = 0, dblEditBookProfit = 0, dblSpeculationAmt = 0, dblSpecifiedAmt = 0;
	        bool blnDeemedPLBuss = false;
	        double dblDeemedProfit = 0, dblAddAmt = 0, dblBookSalary = 0, dblLessTotal = 0, dblAddTotal = 0;
	        TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ";
	        DataTable dt1 = Connect.GetTable(TPITRMod1.strsql);
	        TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
	        DataTable dt2 = Connect.GetTable(TPITRMod1.strsql);
	        TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
	        DataTable dt3 = Connect.GetTable(TPITRMod1.strsql);
	        TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
	        DataTable dt4 = Connect.GetTable(TPITRMod1.strsql);
	        TPITRMod1.strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
	        DataTable dt5 = Connect.GetTable(TPITRMod1.strsql);
	        short i = 0;
	        string strbuss = "";
	        if (dt5.Rows.Count > 0)
	        {
	            strbuss = dt5.Rows[0]["MultiBuss"].ToString();
	            dblSalary = Conversions.ToDouble(dt5.Rows[0]["SalaryToPartners"].ToString());
	            dblInterest = Conversions.ToDouble(dt5.Rows[0]["InterestToPartners"].ToString());
	        }

	        if (dt1.Rows.Count > 0)
	        {
	            for (i = 0; i <= (dt1.Rows.Count - 1); i++)
	            {
	                // Business Or Profession Data 
	                if (i >= this.sprBusinessActivity_Sheet1.RowCount - 1)
	                {
	                    this.sprBusinessActivity_Sheet1.RowCount = this.sprBusinessActivity_Sheet1.RowCount + 1;
	                }
	
	                this.sprBusinessActivity_Sheet1.Cells[i, 0].Text = dt1.Rows[i]["BusinessCode"].ToString();
	                this.sprBusinessActivity_Sheet1.Cells[i, 1].Text = dt1.Rows[i]["BusinessName"].ToString();
	                this.sprBusinessActivity_Sheet1.Cells[i, 2].Text = dt1.Rows[i]["BusinessNature"].ToString();
	
	                if (dt1.Rows[i]["AuditSection"].ToString() == "44AD")
	                {
	                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
	                }
	                else if (dt1.Rows[i]["AuditSection"].ToString() == "44ADA")
	                {
	                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
	                }
	                else if (dt1.Rows[i]["Business"].ToString() == "44AE Details")
	                {
	                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
	                    TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
	                    DataTable dt6 = Connect.GetTable(TPITRMod1.strsql);
	                    dtPL_44AE.Clear();
	                    for (short j = 0; j <= (dt6.Rows.Count - 1); j++)
	                    {
	                        DataRow dr1 = dtPL_44AE.NewRow();
	                        dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
	                        dr1["AY"] = TPITRMod1.strAY;
	                        dr1["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
	                        dr1["col1"] = Strings.UCase(dt6.Rows[j]["Desc44AE"].ToString());
	                        if (dt6.Rows[j]["OwnedType"].ToString() == "Owned")
	                        {
	                            dr1["col2"] = "OWN";
	                        }
	                        else if (dt6.Rows[j]["OwnedType"].ToString() == "Leased")
	                        {
	                            dr1["col2"] = "LEASE";
	                        }
	                        else if (dt6.Rows[j]["OwnedType"].ToString() == "Hired")
	                        {
	                            dr1["col2"] = "HIRED";
	                        }
	
	                        dr1["col3"] = Conversion.Val(dt6.Rows[j]["NoofTon"].ToString());
	                        dr1["col4"] = Conversion.Val(dt6.Rows[j]["Months"].ToString());
	                        if (Conversion.Val(dt6.Rows[j]["Income44AEShown"].ToString()) >= Conversion.Val(dt6.Rows[j]["Income44AE"].ToString()))
	                        {
	                            dr1["col5"] = Conversion.Val(dt6.Rows[j]["Income44AEShown"].ToString());
	                            dblEncome44AE = dblEncome44AE + Conversion.Val(dt6.Rows[j]["Income44AEShown"].ToString());
	                        }
	                        else
	                        {
	                            dr1["col5"] = Conversion.Val(dt6.Rows[j]["Income44AE"].ToString());
	                            dblEncome44AE = dblEncome44AE + Conversion.Val(Conversion.Val(dt6.Rows[j]["Income44AE"].ToString()));
	                        }
	
	                        dtPL_44AE.Rows.Add(dr1);
	                    }
	
	                    sprPLAccount_Sheet1.Cells[123, 6].Value = dblEncome44AE;
	                }
	
	                blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(dt1.Rows[i]["SetOffFlag"]), false, Conversion.Val(dt1.Rows[i]["SetOffFlag"].ToString())));
	                if ((dt1.Rows[i]["BusOrProfNature"].ToString() == "Income from Firm") | (dt1.Rows[i]["BusOrProfNature"].ToString() == "Income from LLP"))
	                {
	                    if (TPITRMod1.blnIsMySql == false)
	                    {
	                        TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
	                    }
	                    else
	                    {
	                        TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
	                    }
	                    this.dt1 = new DataTable();
	                    this.dt1 = Connect.GetTable(TPITRMod1.strsql);
	                    if (this.dt1.Rows.Count > 0)
	                    {
	                        this.sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(Conversion.Val(this.dt1.Rows[0]["SalaryAllowable"].ToString()));
	                        this.sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(Conversion.Val(this.dt1.Rows[0]["InterestAllowable"].ToString()));
	                    }
	                }
	            }
	
	            short k = 0;
	            for (k = 0; k <= dt1.Rows.Count - 1; k++)
	            {
	                if (dt1.Rows[k]["BusOrProfNature"].ToString() == "Speculation Business")
	                {
	                    dblSpeculationAmt = dblSpeculationAmt + Conversion.Val(dt1.Rows[k]["NetProfitLoss"].ToString());
	                }
	            }
	
	            k = 0;
	            for (k = 0; k <= dt1.Rows.Count - 1; k++)
	            {
	                if (dt1.Rows[k]["BusOrProfNature"].ToString() == "Specified Business")
	                {
	                    dblSpecifiedAmt = dblSpecifiedAmt + Conversion.Val(dt1.Rows[k]["NetProfitLoss"].ToString());
	                }
	            }
	
	            if (dblSpeculationAmt != 0 | dblSpecifiedAmt != 0)
	            {
	                if ((Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes))
	                {
	                    for (k = 0; k <= dt1.Rows.Count - 1; k++)
	                    {
	                        this.sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dt1.Rows[k]["NetProfitLoss"].ToString()));
	                    }
	
	                    this.sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(dblSpeculationAmt);
	                    this.sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(dblSpecifiedAmt);
	                    sprSchBP_Sheet1.Cells[113, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
	                    sprSchBP_Sheet1.Cells[118, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
	                }
	                else
	                {
	                    DataRow[] drs = dt1.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
	                    for (int j = 0; j < drs.Length; j++)
	                    {
	                        this.sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(drs[j]["NetProfitLoss"].ToString()));
	                    }
	
	                    sprSchBP_Sheet1.Cells[113, 5].Text = Conversions.ToString(dblSpeculationAmt);
	                    sprSchBP_Sheet1.Cells[118, 5].Text = Conversions.ToString(dblSpecifiedAmt);
	                }
	            }
	            else
	            {
	                for (k = 0; k <= dt1.Rows.Count - 1; k++)
	                {
	                    this.sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dt1.Rows[k]["NetProfitLoss"].ToString()));
	                }
	            }
	
	            double dblGTI = Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 5].Value);
	            for (k = 0; k <= dt1.Rows.Count - 1; k++)
	            {
	                if (dt1.Rows[k]["BusOrProfNature"].ToString() != "Speculation Business" & dt1.Rows[k]["BusOrProfNature"].ToString() != "Specified Business")
	                {
	                    string abc = dt1.Rows[k]["Business"].ToString();
	                    switch (abc)
	                    {
	                        case "44AD Details":
	                            switch (dt1.Rows[k]["BusOrProfNature"].ToString().Trim())
	                            {
	                                case "Civil Construction (Contractor)":
	                                {
	                                    for (int j = 0; j <= (dt2.Rows.Count - 1); j++)
	                                    {
	                                        if ((dt2.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString()))
	                                        {
	                                            dblDeemedProfit = dblDeemedProfit + Conversion.Val(dt2.Rows[j]["DeemedProfit"].ToString());
	                                        }
	                                    }
	
	                                    break;
	                                }
	
	                                case "Agents of Govt. Bonds & Securities":
	                                {
	                                    for (int j = 0; j <= (dt2.Rows.Count - 1); j++)
	                                    {
	                                        if ((dt2.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString()))
	                                        {
	                                            dblDeemedProfit = dblDeemedProfit + Conversion.Val(dt2.Rows[j]["GovtAgentIncome"].ToString());
	                                        }
	                                    }
	
	                                    break;
	                                }
	
	                                default:
	                                {
	                                    for (int j = 0; j <= (dt2.Rows.Count - 1); j++)
	                                    {
	                                        if ((dt2.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString()))
	                                        {
	                                            dblDeemedProfit = dblDeemedProfit + Conversion.Val(dt2.Rows[j]["DeemedProfit"].ToString()) + Conversion.Val(dt2.Rows[j]["Account6per"].ToString());
	                                        }
	                                    }
	
	                                    break;
	                                }
	                            }
	
	                            blnDeemedPLBuss = true;
	                            break;
	                        case "44ADA Details":
	                            for (int j = 0; j <= (dt2.Rows.Count - 1); j++)
	                            {
	                                if ((dt2.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString()))
	                                {
	                                    dblDeemedProfit = dblDeemedProfit + Conversion.Val(dt2.Rows[j]["DeemedProfit"].ToString());
	                                }
	                            }
	
	                            blnDeemedPLBuss = true;
	                            break;
	                        case "44AE Details":
	                            dblDeemedProfit = dblEncome44AE;
	                            blnDeemedPLBuss = true;
	                            break;
	                    }
	
	                    if (blnDeemedPLBuss)
	                    {
	                        double dblPL = Conversion.Val(dt1.Rows[k]["NetProfitLoss"].ToString());
	                        int j = 0;
	                        for (j = 0; j <= dt3.Rows.Count - 1; j++)
	                        {
	                            if (dt3.Rows[j]["AddLessType"].ToString() == "Add" & dt3.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString())
	                            {
	                                dblAddAmt = dblAddAmt + Conversion.Val(dt3.Rows[j]["AddLessAmt"].ToString());
	                            }
	                        }
	
	                        j = 0;
	                        for (j = 0; j <= dt3.Rows.Count - 1; j++)
	                        {
	                            if (dt3.Rows[j]["AddLessType"].ToString() == "Less" & dt3.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString())
	                            {
	                                dblAddAmt = dblAddAmt - Conversion.Val(dt3.Rows[j]["AddLessAmt"].ToString());
	                            }
	                        }
	
	                        double dblBook = 0;
	                        for (j = 0; j <= dt5.Rows.Count - 1; j++)
	                        {
	                            if (dt5.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString())
	                            {
	                                dblBook = dblBook + Conversion.Val(dt5.Rows[j]["BookProfit"].ToString());
	                            }
	                        }
	
	                        for (j = 0; j <= dt5.Rows.Count - 1; j++)
	                        {
	                            if (dt5.Rows[j]["BussSrNo"].ToString() == dt1.Rows[k]["SrNo"].ToString())
	                            {
	                                dblBookSalary = dblBookSalary + Conversion.Val(dt5.Rows[j]["SalaryAllowable"].ToString());
	                            }
	                        }
	
	                        if (!(dblBook == 0 & dblBookSalary == 0))
	                        {
	                            if (Conversions.ToBoolean(strbuss == "True") & dblDeemedProfit > 0)
	                            {
	                                dblDeemedProfit = dblDeemedProfit;
	                            }
	                            else if ((Conversions.ToBoolean(strbuss == "True")))
	                            {
	                                if (dblGTI + dblAddAmt >= dblDeemedProfit)
	                                {
	                                    dblDeemedProfit = dblGTI + dblAddAmt;
	                                }
	                                else
	                                {
	                                    dblDeemedProfit = dblDeemedProfit;
	                                }
	                            }
	                            else if ((dblGTI + dblSalary + dblInterest) > dblDeemedProfit)
	                            {
	                                dblDeemedProfit = dblGTI + dblSalary + dblInterest;
	                            }
	                        }
	
	                        string strBusiness = dt1.Rows[k]["Business"].ToString();
	                        switch (strBusiness)
	                        {
	                            case "44AD Details":
	                            {
	                                if (Conversion.Val(this.sprSchBP_Sheet1.Cells[91, 5].Value) == 0)
	                                {
	                                    this.sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.sprSchBP_Sheet1.Cells[91, 5].Value), Interaction.IIf(dblPL > dblDeemedProfit, dblPL, dblDeemedProfit)));
	                                }
	
	                                break;
	                            }
	
	                            case "44ADA Details":
	                            {
	                                if (Conversion.Val(this.sprSchBP_Sheet1.Cells[92, 5].Value) == 0)
	                                {
	                                    this.sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Conversion.Val(this.sprPLAccount_Sheet1.Cells[122, 6].Value));
	                                }
	
	                                break;
	                            }
	
	                            case "44AE Details":
	                            {
	                                if (Conversion.Val(this.sprSchBP_Sheet1.Cells[93, 5].Value) == 0)
	                                {
	                                    this.sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Conversion.Val(this.sprPLAccount_Sheet1.Cells[123, 6].Value));
	                                }
	
	                                break;
	                            }
	                        }
	
	                        blnDeemedPLBuss = false;
	                    }
	                }
	            }
	
	            sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value)));
	            sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value)));
	            sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value)));
	
	            this.sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value));
	            this.sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value));
	            this.sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value));

	            if (dt3.Rows.Count > 0)
	            {
	                for (int j = 0; j <= dt3.Rows.Count - 1; j++)
	                {
	                    string strAddLessDesc = dt3.Rows[j]["AddLessDesc"].ToString().Trim();
	                    double dblAddLessAmt = Conversion.Val(dt3.Rows[j]["AddLessAmt"].ToString());
	                    switch (strAddLessDesc)
	                    {
	                        case "Depreciation debited to P & L A/c":
	                        {
	                            this.sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
	                            break;
	                        }

	                        case "Depreciation allowable as per Income Tax act":
	                        {
	                            this.sprSchBP_Sheet1.Cells[47, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
	                            break;
	                        }

	                        case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
	                        {
	                            this.sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
	                            break;
	                        }

	                        case "Income credited to P&L A/c consider under other heads of income":
	                        {
	                            this.sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
	                            double dblDivAmt = Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
	                            dtBP_IncCredited.Clear();
	                            DataRow drInc = dtBP_IncCredited.NewRow();
	                            drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
	                            drInc["AY"] = TPITRMod1.strAY;
	                            drInc["Description"] = this.sprSchBP_Sheet1.Cells[6, 4].Tag;
	                            drInc["col1"] = "Dividend Income";
	                            drInc["col2"] = dblDivAmt;
	                            dtBP_IncCredited.Rows.Add(drInc);
	                            dblDivIncome = dblDivAmt;
	                            double dblOtherDivAmt = Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
	                            drInc = dtBP_IncCredited.NewRow();
	                            drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
	                            drInc["AY"] = TPITRMod1.strAY;
	                            drInc["Description"] = this.sprSchBP_Sheet1.Cells[6, 4].Tag;
	                            drInc["col1"] = "Other than Dividend Income";
	                            drInc["col2"] = dblOtherDivAmt;
	                            dtBP_IncCredited.Rows.Add(drInc);
	                            dblOtherDivIncome = dblOtherDivAmt;
	                            this.sprSchBP_Sheet1.Cells[6, 5].Value = dblDivAmt + dblOtherDivAmt;
	                            this.sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
	                            break;
	                        }

	                        case "Expenses debited to P&L A/c considered under other heads of income":
	                        {
	                            this.sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
	                            break;
	                        }

	                        case "Exempt Income included  in P & L A/c":
	                        {
	                            this.sprSchBP_Sheet1.Cells[30, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
	                            this.sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dt4.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
	                            DataRow[] drExempt = dt4.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
	                            dtBP_Exempt.Clear();
	                            for (int m = 0; m < drExempt.Length; m++)
	                            {
	                                DataRow drNew = dtBP_Exempt.NewRow();
	                                drNew["AssesseeNo"] = TPITRMod1.intAssesseeNo;
	                                drNew["AY"] = TPITRMod1.strAY;
	                                drNew["Description"] = this.sprSchBP_Sheet1.Cells[32, 3].Tag;
	                                drNew["col1"] = drExempt[m]["Description"].ToString();
	                                drNew["col2"] = Conversion.Val(drExempt[m]["Amount"].ToString());
	                                dtBP_Exempt.Rows.Add(drNew);
	                                this.sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(drExempt[m]["Amount"].ToString());
	                            }

	                            break;
	                        }

	                        case "Expenses debited to P & L A/c related to exempt income":
	                        {
	                            this.sprSchBP_Sheet1.Cells[41, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
	                            break;
	                        }

	                        case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
	                        {
	                            this.sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
	                            this.sprOI_Sheet1.Cells[111, 4].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[42, 5].Value));
	                            break;
	                        }

	                        case "Income of the prior period credited to the profit and loss account":
	                        {
	                            if (dt3.Rows[j]["AddLessType"].ToString() == "Add")
	                            {
	                                dblAddTotal = dblAddTotal + dblAddLessAmt;
	                            }
	                            else
	                            {
	                                dblLessTotal = dblLessTotal + dblAddLessAmt;
	                            }

	                            this.sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(dblAddTotal - dblLessTotal);
	                            break;
	                        }

	                        case "Expenditure of the prior period debited to the profit and loss account":
	                        {
	                            if (dt3.Rows[j]["AddLessType"].ToString() == "Less")
	                            {
	                                dblLessTotal = dblLessTotal + dblAddLessAmt;
	                            }
	                            else
	                            {
	                                dblAddTotal = dblAddTotal + dblAddLessAmt;
	                            }

	                            this.sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(dblAddTotal - dblLessTotal);
	                            break;
	                        }

	                        case "Amount debited to P & L A/c to the extent disallowable u/s 36":
	                        {
	                            this.sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
	                            break;
	                        }

	                        case "Amount debited to P & L A/c to the extent disallowable u/s 37":
	                        {
	                            this.sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
	                            break;
	                        }

	                        case "Amount debited to P & L A/c to the extent disallowable u/s 40":
	                        {
	                            this.sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
	                            break;
	                        }

	                        case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
	                        {
	                            this.sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
	                            break;
	                        }

	                        case "Amount debited to P & L A/c disallowable u/s 43B":
	                        {
	                            this.sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
	                            break;
	                        }

	                        case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
	                        {
	                            this.sprSchBP_Sheet1.Cells[56, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
	                            break;
	                        }

	                        case "Deemed income u/s 41":
	                        {
	                            this.sprSchBP_Sheet1.Cells[57, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
	                            this.sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[57, 5].Value));
	                            break;
	                        }

	                        case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
	                        {
	                            DataRow[] drDeemed = dt4.Select("SectionName = '33'", "");
	                            for (int m = 0; m < drDeemed.Length; m++)
	                            {
	                                string strDeemed = drDeemed[m]["Description"].ToString();
	                                switch (strDeemed)
	                                {
	                                    case "Deemed Income u/s 32AC":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[58, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        this.sprSchBP_Sheet1.Cells[107, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed Income u/s 32AD":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[59, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 33AB":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[60, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        this.sprSchBP_Sheet1.Cells[105, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 33ABA":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[61, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        this.sprSchBP_Sheet1.Cells[106, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 35ABA":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[62, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 35ABB":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[63, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 35AC":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[64, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed Income u/s 40A(3A)":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[65, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 33AC":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[66, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 72A":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[67, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 80HHD":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[68, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }

	                                    case "Deemed income u/s 80-IA":
	                                    {
	                                        this.sprSchBP_Sheet1.Cells[69, 5].Text = drDeemed[m]["Amount"].ToString();
	                                        break;
	                                    }
	                                }
	                            }

	                            break;
	                        }

	                        case "Deemed income under section 43CA":
	                        {
	                            this.sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
	                            break;
	                        }

	                        case "Deduction allowable u/s 32(1)(iii)":
	                        {
	                            this.sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
	                            break;
	                        }

	                        case "Deduction u/s 35 in excess of amount debited to P & L A/c":
	                        {
	                            this.sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
	                            break;
	                        }

	                        case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
	                        {
	                            this.sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
	                            this.sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[84, 5].Value);
	                            break;
	                        }

	                        case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
	                        {
	                            this.sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(dt3.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
	                            break;
	                        }

	                        case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
	                        case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
	                        {
	                            this.sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(dblAddLessAmt);
	                            break;
	                        }

	                        case "Deduction in accordance with section 28 to 44DA (Specified Business)":
	                        {
	                            this.sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(dblAddLessAmt);
	                            break;
	                        }

	                        case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
	                        case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
	                        {
	                            this.sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[87, 5].Value) + dblAddLessAmt);
	                            break;
	                        }

	                        case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
	                        {
	                            if (dblAddLessAmt > 0)
	                            {
	                                this.sprOI_Sheet1.Cells[7, 4].Text = "Yes";
	                                this.sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(dblAddLessAmt);
	                                this.sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[87, 5].Value) + dblAddLessAmt);
	                            }

	                            break;
	                        }

	                        case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
	                        case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
	                        {
	                            this.sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[79, 5].Value) + dblAddLessAmt);
	                            break;
	                        }

	                        case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
	                        {
	                            if (dblAddLessAmt > 0)
	                            {
	                                this.sprOI_Sheet1.Cells[7, 4].Text = "Yes";
	                                this.sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(dblAddLessAmt);
	                                this.sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[79, 5].Value) + dblAddLessAmt);
	                            }

	                            break;
	                        }

	                        case "Deduction in accordance with section 35AD":
	                        {
	                            this.sprSchBP_Sheet1.Cells[122, 5].Text = Conversions.ToString(dblAddLessAmt);
	                            break;
	                        }

	                        default:
	                        {
	                            if (dt3.Rows[j]["AddLessType"].ToString() == "Add")
	                            {
	                                dblAddTotal = dblAddTotal + dblAddLessAmt;
	                            }
	                            else if (dt3.Rows[j]["AddLessType"].ToString() == "Less")
	                            {
	                                dblLessTotal = dblLessTotal + dblAddLessAmt;
	                            }

	                            break;
	                        }
	                    }
	                }

	                this.sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(dblAddTotal);
	                this.sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(dblLessTotal);
	            }
	
	            if (dblSpeculationAmt != 0 | dblSpecifiedAmt != 0)
	            {
	                for (k = 0; k <= dt1.Rows.Count - 1; k++)
	                {
	                    if (dt1.Rows[k]["BusOrProfNature"].ToString() == "Speculation Business")
	                    {
	                        this.sprSchBP_Sheet1.Cells[114, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[114, 5].Value) + Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dt1.Rows[k]["SrNo"].ToString() + "").ToString()));
	                        this.sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dt1.Rows[k]["SrNo"].ToString() + "").ToString()));
	                    }
	                    else if (dt1.Rows[k]["BusOrProfNature"].ToString() == "Specified Business")
	                    {
	                        this.sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[119, 5].Value) + Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dt1.Rows[k]["SrNo"].ToString() + "").ToString()));
	                        this.sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value) + Conversion.Val(dt3.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dt1.Rows[k]["SrNo"].ToString() + "").ToString()));
	                    }
	                }
	            }
	        }

	        bool blnBPLossesSetOff = false;
	        if (dt5.Rows.Count > 0)
	        {
	            blnBPLossesSetOff = Conversions.ToBoolean(dt5.Rows[0]["EditBookProfit"].ToString());
	            dblEditBookProfit = Conversion.Val(dt5.Rows[0]["BookProfit"].ToString());
	            dblSalAllowable = dblSalAllowable + Conversion.Val(dt5.Rows[0]["SalaryAllowable"].ToString());
	            dblSalPartner = dblSalPartner + Conversion.Val(dt5.Rows[0]["SalaryToPartners"].ToString());
	            this.sprOI_Sheet1.Cells[61, 4].Value = dt5.Rows[0]["InterestDisallowable"].ToString();
	        }
	
	        this.sprSchBP_Sheet1.Cells[52, 5].Value = dblSalPartner - dblSalAllowable;
	        if (Conversions.ToBoolean(strbuss == "True"))
	        {
	            this.sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Text) + dblSalAllowable);
	        }
	        else
	        {
	            this.sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[61, 4].Value) + dblSalPartner - dblSalAllowable;
	        }
	
	        sprSchBP_Change(null, null);
	        if ((blnBPLossesSetOff && dblEditBookProfit != 0))
	        {
	            double dblTempSal, dblSalDiff;
	            dblTempSal = dblSalAllowable - dblEditBookProfit;
	            dblSalDiff = Conversion.Val(this.sprBPSetOff_Sheet1.Cells[8, 3].Value) - dblTempSal;
	            this.sprOI_Sheet1.Cells[61, 4].Value = 0;
	            if ((dblSalDiff > 0))
	            {
	                this.sprSchBP_Sheet1.Cells[72, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[72, 5].Value) + dblSalDiff;
	            }
	            else if ((dblSalDiff < 0))
	            {
	                this.sprSchBP_Sheet1.Cells[86, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[86, 5].Value) - dblSalDiff;
	            }
	        }
	
	        DataRow[] dr = dt4.Select("SectionName = '37'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Expenditure of capital nature":
	                {
	                    this.sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure of personal nature":
	                {
	                    this.sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
	                {
	                    this.sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure on advertisement in any souvenir etc. published by political party":
	                {
	                    this.sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure by way of penalty or fine":
	                {
	                    this.sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[47, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any other penalty or fine":
	                {
	                    this.sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[48, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
	                {
	                    this.sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[49, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of any liability of a contingent nature":
	                {
	                    this.sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[50, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any other amount not allowable u/s 37":
	                {
	                    this.sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[51, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        dr = dt4.Select("SectionName = '36'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Premium paid for insurance against risk of damage or destruction of stocks or store":
	                {
	                    this.sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[18, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Premium paid for insurance on the health of employees":
	                {
	                    this.sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[19, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
	                {
	                    this.sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[20, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any amount of interest paid in respect of borrowed capital":
	                {
	                    this.sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[21, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of discount on zero coupon bond":
	                {
	                    this.sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[22, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of contributions to a reconginsed providend fund":
	                {
	                    this.sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[23, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of contributions to an approved superannuation fund":
	                {
	                    this.sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[24, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of contribution to a pension scheme referred to in section 80CCD":
	                {
	                    this.sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[25, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of contributions to an approved graduity":
	                {
	                    this.sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[26, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of contributions to any other fund":
	                {
	                    this.sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[27, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
	                {
	                    this.sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[28, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of bad & doubtful debts":
	                {
	                    this.sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[29, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Provision for bad & doubtful debts":
	                {
	                    this.sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[30, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount transfer to any special reserve":
	                {
	                    this.sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[31, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure for the purpose of promoting family planning amongst employees":
	                {
	                    this.sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[32, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
	                {
	                    this.sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[33, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
	                {
	                    this.sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[34, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Expenditure for purchase of sugarcane in excess of the government approved price":
	                {
	                    this.sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[35, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                default:
	                {
	                    this.sprOI_Sheet1.Cells[36, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[36, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        dr = dt4.Select("SectionName = '40'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
	                {
	                    this.sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[54, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
	                {
	                    this.sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[55, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
	                {
	                    this.sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[56, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
	                {
	                    this.sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[57, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of tax or rate levied on the basis of profits":
	                {
	                    this.sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[58, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount paid as wealth tax":
	                {
	                    this.sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[59, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
	                {
	                    this.sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[60, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
	                {
	                    this.sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any other disallowance":
	                {
	                    this.sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        dr = dt4.Select("SectionName = '40A'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Amount paid to persons specified in section 40A(2)(b)":
	                {
	                    this.sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[66, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
	                {
	                    this.sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[67, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Provision for payment of gradiuty":
	                {
	                    this.sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
	                {
	                    this.sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Marked to market loss or other expected loss except as allowable u/s 36(1)(xviii) [40A(13)]":
	                {
	                    this.sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any other disallowance":
	                {
	                    this.sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        dr = dt4.Select("SectionName = '43B disallowable'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Any sum in the nature of tax, duty, cess or fee under any law":
	                {
	                    this.sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
	                {
	                    this.sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to an employee as bonus or commission for services rendered":
	                {
	                    this.sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
	                {
	                    this.sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[88, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
	                {
	                    this.sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[89, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
	                {
	                    this.sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[90, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable towards leave encashment":
	                {
	                    this.sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[91, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to the Indian Railways for the use of railway assets":
	                {
	                    this.sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[92, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
	                {
	                    this.sprOI_Sheet1.Cells[93, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[93, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        short Row = 0;
	        dr = dt4.Select("SectionName = '10AA'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            if (Row >= this.sprSch10AA_Sheet1.RowCount)
	            {
	                this.sprSch10AA_Sheet1.RowCount = this.sprSch10AA_Sheet1.RowCount + 1;
	            }
	            if (dr[j]["Description"].ToString().Contains("|"))
	            {
	                this.sprSch10AA_Sheet1.Cells[Row, 0].Text = dr[j]["Description"].ToString().Split('|')[0];
	            }
	            else
	            {
	                this.sprSch10AA_Sheet1.Cells[Row, 0].Text = dr[j]["Description"].ToString();
	            }
	
	            this.sprSch10AA_Sheet1.Cells[Row, 1].Text = Conversions.ToString(Conversion.Val(dr[j]["Amount"].ToString()));
	            Row = (short)(Row + 1);
	        }
	
	        sprSch10AA_Change(null, null);
	        dr = dt4.Select("SectionName = '43B Allowable'", "");
	        for (int j = 0; j <= dr.Length - 1; j++)
	        {
	            string strLabel = dr[j]["Description"].ToString();
	            switch (strLabel)
	            {
	                case "Any sum in the nature of tax, duty, cess or fee under any law":
	                {
	                    this.sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
	                {
	                    this.sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to an employee as bonus or commission for services rendered":
	                {
	                    this.sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
	                {
	                    this.sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[77, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
	                {
	                    this.sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[78, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
	                {
	                    this.sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable towards leave encashment":
	                {
	                    this.sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to the Indian Railways for the use of railway assets":
	                {
	                    this.sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	
	                case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
	                {
	                    this.sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(this.sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr[j]["Amount"].ToString());
	                    break;
	                }
	            }
	        }
	
	        // *********** ICDS ***********
	
	        TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
	        dt5 = Connect.GetTable(TPITRMod1.strsql);
	        if (dt5.Rows.Count > 0)
	        {
	            for (i = 0; i <= (dt5.Rows.Count - 1); i++)
	            {
	                if (i >= this.sprSchICDS_Sheet1.RowCount - 1)
	                {
	                    this.sprSchICDS_Sheet1.RowCount = this.sprSchICDS_Sheet1.RowCount + 1;
	                }
	
	                this.sprSchICDS_Sheet1.Cells[i, 0].Text = dt5.Rows[i]["ICDSDesc"].ToString();
	                this.sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dt5.Rows[i]["ICDSAmtInc"].ToString()));
	                this.sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dt5.Rows[i]["ICDSAmtDec"].ToString()));
	                this.sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dt5.Rows[i]["ICDSNetEffect"].ToString()));
	            }
	        }
	
	        TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
	        dt5 = new DataTable();
	        dt5.Clear();
	        dt5 = Connect.GetTable(TPITRMod1.strsql);
	        if (dt5.Rows.Count > 0)
	        {
	            for (i = 0; i <= (dt5.Rows.Count - 1); i++)
	            {
	                if (i >= this.sprGST_Sheet1.RowCount - 1)
	                {
	                    this.sprGST_Sheet1.RowCount = this.sprGST_Sheet1.RowCount + 1;
	                }
	
	                this.sprGST_Sheet1.Cells[i, 0].Text = dt5.Rows[i]["GSTINNo"].ToString();
	                this.sprGST_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dt5.Rows[i]["GSTAmt"].ToString()));
	            }
	        }
	
	        TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
	        dt5 = new DataTable();
	        dt5 = Connect.GetTable(TPITRMod1.strsql);
	        if (dt5.Rows.Count > 0)
	        {
	            cboIncDclrdUs.Text = dt5.Rows[0]["DeemedSecApp"].ToString();
	            cboTotalSalesExcOneCr.Text = dt5.Rows[0]["Exceed1Crore"].ToString();
	            cboAgrOFAllAmtsRcvd.Text = dt5.Rows[0]["AgregateReceive"].ToString();
	            cboAgrOFAllPayMade.Text = dt5.Rows[0]["AgregateExp"].ToString();
	        }
	
	        dt5.Dispose();
	        sprSchICDS_Change(null, null);
	        sprSchICDS_Change(null, null);
	        sprOI_Change(null, null);
	        sprSchBP_Change(null, null);
	        sprSch10AA_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
	    }
	}
}
