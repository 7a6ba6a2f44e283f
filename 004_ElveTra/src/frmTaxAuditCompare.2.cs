/*
 * Fills the "other information" sheet for one assessee and assessment year from three database
 * tables. All three queries are keyed by the shared TPITRMod1.intAssesseeNo and TPITRMod1.strAY,
 * so both must be set before the call. The first row of BussOtherInfo supplies the fixed fields in
 * column 4. BussAddLess rows then add summed adjustments, some of which overwrite those fields.
 * Finally, BussAdjDetails rows are grouped by SectionName and each known Description is routed to
 * its own cell, so the order of the three passes decides which value ends up in shared cells such
 * as rows 7, 8 and 103.
 */
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Data;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
namespace ElveTra
{
	public partial class frmTaxAuditCompare : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads and places values into sprOI_Sheet1 and returns nothing. No cell is cleared first,
		/// so the cells that accumulate (sections 37, 40A and both 43B lists) add to whatever they
		/// already hold when the method starts. TPITRMod1.strsql is overwritten with each query as
		/// it goes.
		/// </summary>
		private void fillfromSchOI()
		{
			// Running totals for prior-period items: amounts that raise income go into
			// dblTotAllow, those that lower it go into dblTotDisallow, and P holds their
			// difference for row 103. All three start at 0 on each call.
			double dblTotDisallow = default;
			double dblTotAllow = default;
			double P = default;
			
			
			// Builds the query by concatenation. The assessment year is placed inside quotes with
			// each single quote doubled, so a value such as 2020'21 stays within the literal. The
			// assessee number is inserted as unquoted numeric text.
			TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + 
			                 " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			
			// Connect.GetTable returns the result as a DataTable, and the row-count check below
			// covers the case where no record exists.
			DataTable dtTaxInfo = Connect.GetTable(TPITRMod1.strsql);
			
			// Only the first returned row is read. If there is no row, the fixed fields keep their
			// current contents and the method still goes on to the adjustment tables.
			if (dtTaxInfo.Rows.Count > 0) {
				
				sprOI_Sheet1.Cells[0, 4].Text = dtTaxInfo.Rows[0]["MethodOfAccounting"].ToString();

                // An empty stored method is shown as Mercantile. This includes a null column,
                // since DBNull.ToString gives an empty string.
                if (StringType.StrCmp(sprOI_Sheet1.Cells[0, 4].Text, "", false) == 0)
                {
                    sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
                }
				
			    // The flag is compared as text against True with a binary, case-sensitive compare.
			    // A Boolean true converts to True, while false, null or any other text shows No.
			    if (StringType.StrCmp(dtTaxInfo.Rows[0]["ChangeInMethodOfAccounting"].ToString(),"True", false) == 0)
				{
				sprOI_Sheet1.Cells[1, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, 4].Text = "No";
				}
				
				// Stock valuation fields are copied as stored text, without numeric conversion.
				sprOI_Sheet1.Cells[5, 4].Text = dtTaxInfo.Rows[0]["RawMaterial"].ToString();
				sprOI_Sheet1.Cells[6, 4].Text = dtTaxInfo.Rows[0]["FinishedGoods"].ToString();

                if (StringType.StrCmp(dtTaxInfo.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
                {
                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[7, 4].Text = "No";
                }
				
				// Row 8 receives the stored valuation effect here. A later BussAddLess 145A
				// increase row with a positive amount replaces it.
				sprOI_Sheet1.Cells[8, 4].Text =  dtTaxInfo.Rows[0]["EffectOnPLFromValuation"].ToString();
				sprOI_Sheet1.Cells[11, 4].Text = dtTaxInfo.Rows[0]["AmtSec28"].ToString();
				sprOI_Sheet1.Cells[12, 4].Text = dtTaxInfo.Rows[0]["Credits"].ToString();
				sprOI_Sheet1.Cells[13, 4].Text = dtTaxInfo.Rows[0]["EscalationClaims"].ToString();
				sprOI_Sheet1.Cells[14, 4].Text = dtTaxInfo.Rows[0]["OtherItem"].ToString();
				sprOI_Sheet1.Cells[15, 4].Text = dtTaxInfo.Rows[0]["CapitalReceipt"].ToString();
                
				// Rows 90 to 97 hold the indirect tax and GST amounts, copied as text.
				sprOI_Sheet1.Cells[90, 4].Text = dtTaxInfo.Rows[0]["ExciseDuty"].ToString();
				sprOI_Sheet1.Cells[91, 4].Text = dtTaxInfo.Rows[0]["ServiceTax"].ToString();
				sprOI_Sheet1.Cells[92, 4].Text = dtTaxInfo.Rows[0]["VAT"].ToString();
                sprOI_Sheet1.Cells[93, 4].Text = dtTaxInfo.Rows[0]["CGST"].ToString();
                sprOI_Sheet1.Cells[94, 4].Text = dtTaxInfo.Rows[0]["SGST"].ToString();
                sprOI_Sheet1.Cells[95, 4].Text = dtTaxInfo.Rows[0]["IGST"].ToString();
                sprOI_Sheet1.Cells[96, 4].Text = dtTaxInfo.Rows[0]["UTGST"].ToString();
                sprOI_Sheet1.Cells[97, 4].Text = dtTaxInfo.Rows[0]["OtherTax"].ToString();
				// Row 103 gets the stored prior-period figure first. Any prior-period row in
				// BussAddLess later overwrites it with the net computed there.
				sprOI_Sheet1.Cells[103, 4].Text = dtTaxInfo.Rows[0]["IncomePriorPeriod"].ToString();
				

				
			}
				// This pass runs whether or not BussOtherInfo returned a row.
				TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() +
                                 " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
				
				// Every BussAddLess row for the assessee and year is loaded. Compute below works
				// over this whole table, not just the current row.
				DataTable dtBalItems = Connect.GetTable(TPITRMod1.strsql);
				
				if (dtBalItems.Rows.Count > 0) {
					int J = 0;
					// Each row is matched on its trimmed description, and rows with unlisted
					// descriptions are skipped.
					for (J = 0; J <= dtBalItems.Rows.Count - 1; J++)
					{ switch (dtBalItems.Rows[J]["AddLessDesc"].ToString().Trim())
						{
         case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
              // Compute sums AddLessAmt over every row with this exact description, so the cell
              // shows the table-wide total. When the description appears on several rows, the same
              // total is simply written again. Example: rows of 100 and 250 give 350. Val turns
              // non-numeric text into 0.
              sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(dtBalItems.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
								break;
							
         case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
              // Unlike the neighbouring cases, the object returned by Compute is stored in Value
              // directly rather than being passed through Val first.
              sprOI_Sheet1.Cells[59, 4].Value = dtBalItems.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'");
								break;
							
         case "Deemed income u/s 41":
              // The sum is converted through Val and stored as a Double in Value, not as Text.
              sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(dtBalItems.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString());
								break;
							

         case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
              // Only a positive amount counts. It sets the change-in-valuation flag in row 7 to
              // Yes, overriding a No from BussOtherInfo, and puts the amount in row 9. With
              // several such rows, the last positive one stays in row 9.
              if (Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString()) > 0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString()));
									}
			break;
							
         case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
              // Same rule as the decrease case, but the amount replaces row 8, overriding the
              // EffectOnPLFromValuation value written earlier.
              if (Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString()) > 0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString()));
									}
			break;
							
         case "Income of the prior period credited to the profit and loss account":
              // ObjTst compares the AddLessType value as text, case-sensitively. Add rows count as
              // allowed income, and any other type counts as disallowed.
              if (ObjectType.ObjTst(dtBalItems.Rows[J]["AddLessType"], "Add", false) == 0)
									{
										dblTotAllow = dblTotAllow + Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString());
									}
									else
									{
										dblTotDisallow = dblTotDisallow + Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString());
									}
									
									// P is recomputed and written after every prior-period row, so
									// the cell ends with the net of all such rows seen. Example:
									// an income row of type Add for 5000 and an expenditure row of
									// type Less for 1200 give 5000 - 1200 = 3800.
									P = dblTotAllow - dblTotDisallow;
									sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(P);
			break;
							
         case "Expenditure of the prior period debited to the profit and loss account":
              // Here the test is reversed: Less rows go to the disallowed total and any other type
              // to the allowed total. Both cases share the same running totals, so their order in
              // the table does not change the final net.
              if (ObjectType.ObjTst(dtBalItems.Rows[J]["AddLessType"], "Less", false) == 0)
									{
										dblTotDisallow = dblTotDisallow + Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString());
									}
									else
									{
										dblTotAllow = dblTotAllow + Conversion.Val(dtBalItems.Rows[J]["AddLessAmt"].ToString());
									}
									
									P = dblTotAllow - dblTotDisallow;
									sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(P);
			break;
							
									
         case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
              // Summed across the table like the 14A case and written to row 108 as text.
              sprOI_Sheet1.Cells[108, 4].Text = Conversions.ToString(Conversion.Val(dtBalItems.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
								
			break;
						
		}
					}
				}
				
			
				// dtBalItems is reused for the adjustment detail table. From here on it no longer
				// holds BussAddLess rows.
				TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() +
                                 " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
				
				 dtBalItems = Connect.GetTable(TPITRMod1.strsql);
				
				DataRow[] drBalItems;
				
				// Select filters by SectionName using the table's case sensitivity, which is off
				// by default. Each following block repeats this for one section and reuses
				// drBalItems and drCount.
				drBalItems = dtBalItems.Select("SectionName = '37'", "");
				int drCount = 0 ;
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
					
					// Descriptions must match exactly and are not trimmed, since a C# switch
					// compares strings ordinally. Unlisted descriptions are ignored.
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Expenditure of capital nature":
              // Section 37 cells accumulate: the current cell value, read through Val, plus this
              // row's amount. Example: two capital-nature rows of 1000 and 500 add 1500 to the
              // cell. A second call without clearing the sheet adds them again.
              sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Expenditure of personal nature":
             sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
             sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[40, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
	    
         case "Expenditure on advertisement in any souvenir etc. published by political party":
             sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Expenditure by way of penalty or fine":
             sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any other penalty or fine":
             sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
             sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of any liability of a contingent nature":
             sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any other amount not allowable u/s 37":
             sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
				// Section 33 deemed-income items mostly go to column 5 as raw text and also add to
				// dblTotAllow. Rows 55 to 63 of column 5 are separate cells from the same rows of
				// column 4, which sections 40 and 40A use.
				drBalItems = dtBalItems.Select("SectionName = '33'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Deemed Income u/s 32AD":
             // The amount text is copied unchanged for display, and Val of the same text is added
             // to the allowed total. Text that is not a number is still shown as it is but adds 0.
             sprOI_Sheet1.Cells[55, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         // This case writes no column 5 text. Its amount goes only to row 100 of column 4, as a
         // number.
         case "Deemed income u/s 33AB":
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
             sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         // This item is shown twice: as text in row 57 of column 5 and as a number in row 101 of
         // column 4.
         case "Deemed income u/s 33ABA":
             sprOI_Sheet1.Cells[57, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
             sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed income u/s 35ABA":
             sprOI_Sheet1.Cells[58, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed income u/s 35ABB":
             sprOI_Sheet1.Cells[59, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed Income u/s 40A(3A)":
             sprOI_Sheet1.Cells[60, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed income u/s 72A":
             sprOI_Sheet1.Cells[61, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed income u/s 80HHD":
             sprOI_Sheet1.Cells[62, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Deemed income u/s 80-IA":
             sprOI_Sheet1.Cells[63, 5].Text = drBalItems[drCount]["Amount"].ToString();
             dblTotAllow = dblTotAllow + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
				
				// Section 36 cells are assigned rather than added, so with repeated descriptions
				// the last matching row wins. Example: rows of 300 then 700 leave 700.
				drBalItems = dtBalItems.Select("SectionName = '36'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Premium paid for insurance against risk of damage or destruction of stocks or store":
             sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Premium paid for insurance on the health of employees":
             sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
             sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any amount of interest paid in respect of borrowed capital":
             sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of discount on zero coupon bond":
             sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of contributions to a reconginsed providend fund":
             sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of contributions to an approved superannuation fund":
             sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of contribution to a pension scheme referred to in section 80CCD":
             sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of contributions to an approved graduity":
             sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of contributions to any other fund":
             sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
             sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of bad & doubtful debts":
             sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Provision for bad & doubtful debts":
             sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount transfer to any special reserve":
             sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Expenditure for the purpose of promoting family planning amongst employees":
             sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
             sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
             sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         // The same description text also appears under sections 40 and 40A. The SectionName
         // filter sends each to its own row: 35 here, 57 and 65 below.
         case "Any other disallowance":
             sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
				// Section 40 amounts go to rows 49 to 57 as Doubles. As in section 36, each
				// replaces any earlier value.
				drBalItems = dtBalItems.Select("SectionName = '40'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
             sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
             sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
             sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
             sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of tax or rate levied on the basis of profits":
             sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount paid as wealth tax":
             sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
             sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
             sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any other disallowance":
             sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
			// Section 40A amounts accumulate into rows 61 to 65, reading the current cell through
			// Val in the same way as section 37.
			drBalItems = dtBalItems.Select("SectionName = '40A'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
						case "Amount paid to persons specified in section 40A(2)(b)":
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
             sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Provision for payment of gradiuty":
             sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
             sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any other disallowance":
             sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[65, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
				// Allowable section 43B sums accumulate into rows 68 to 76. A repeated description
				// adds to the same cell.
				drBalItems = dtBalItems.Select("SectionName = '43B Allowable'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Any sum in the nature of tax, duty, cess or fee under any law":
             sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
             sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to an employee as bonus or commission for services rendered":
             sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
             sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
             sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
             sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable towards leave encashment":
             sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to the Indian Railways for the use of railway assets":
             sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
             sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
				// Disallowable section 43B sums accumulate into rows 79 to 87, eleven rows below
				// the matching allowable items. Each list is matched against its own case texts,
				// so the two lists are handled independently.
				drBalItems = dtBalItems.Select("SectionName = '43B disallowable'", "");
				
				for (drCount = 0; drCount < drBalItems.Length; drCount++) {
				
					switch (drBalItems[drCount]["Description"].ToString())
					{
         case "Any sum in the nature of tax, duty, cess or fee under any law":
             sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
             sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to an employee as bonus or commission for services rendered":
             sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
             sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
             sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
             sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable towards leave encashment":
             sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to the Indian Railways for the use of railway assets":
             sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
         case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
             sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(drBalItems[drCount]["Amount"].ToString());
							break;
						
		}
					
				}
				
			
			
		}
	}
	
}
