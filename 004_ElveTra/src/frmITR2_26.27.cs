/*
 * Loads saved deduction and house-property loan records for the current assessee and assessment
 * year into the form's spreadsheet grids. Each fill method builds a query from the shared
 * TPITRMod1 values intAssesseeNo and strAY, stores it in TPITRMod1.strsql, and reads the result
 * through Connect.GetTable. It then copies each row into a grid, adding rows as needed. After each
 * grid is filled, that grid's Change handler is called directly, so it runs over the loaded cells.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Runs the same fetch-and-copy pass four times against Deduction80EDetails, one per
		/// Section value: 80E, 80EE, 80EEA and 80EEB. Each pass fills its own grid with the same
		/// first seven columns. The 80EEA pass also totals a stamp value, and the 80EEB pass writes
		/// an eighth column.
		/// </summary>
		private void FillDeduction80E_80EE_80EEA_80EEB_Details()
		{
			// The shared strsql field is overwritten before each query, so whatever it last held
			// is replaced.
			TPITRMod1.strsql="select * from Deduction80EDetails where AssesseeNo='"+TPITRMod1.intAssesseeNo.ToString()+"'  and AY='"+TPITRMod1.strAY.ToString()+"' and Section='80E'";
			DataTable dataTable=Connect.GetTable(TPITRMod1.strsql);
			FarPoint.Win.Spread.SheetView sheetView;
			// The loop counter is a short under checked arithmetic, so a result of more than 32767
			// rows throws OverflowException instead of wrapping. An empty table gives lastRow = -1
			// and the body never runs.
			for (short lastRow=checked((short)(dataTable.Rows.Count-1)), row=0; row<=lastRow; row=checked((short)unchecked(row+1)))
			{
				// A row is added once the write index reaches the grid's last row, which keeps one
				// row spare after the data. For example, a 1-row grid and 2 records: row 0 >= 0
				// grows the grid to 2, row 1 >= 1 grows it to 3.
				if (row>=checked(this.sprInt80E_Sheet1.RowCount-1))
				{
					FarPoint.Win.Spread.SheetView sheetView2=this.sprInt80E_Sheet1;
					sheetView=sheetView2;
					sheetView2.RowCount=checked(sheetView.RowCount+1);
				}
				this.sprInt80E_Sheet1.Cells[(int)row,0].Text=dataTable.Rows[(int)row]["LoanTakenFrom"].ToString();
				this.sprInt80E_Sheet1.Cells[(int)row,1].Value=dataTable.Rows[(int)row]["BankName"].ToString();
				this.sprInt80E_Sheet1.Cells[(int)row,2].Value=dataTable.Rows[(int)row]["LoanACNo"].ToString();
				this.sprInt80E_Sheet1.Cells[(int)row,3].Text=dataTable.Rows[(int)row]["LoanSanctionDate"].ToString();
				this.sprInt80E_Sheet1.Cells[(int)row,4].Value=dataTable.Rows[(int)row]["LoanTotAmt"].ToString();
				// Only the outstanding amount goes through Conversion.Val, so the cell gets a
				// number; an empty field becomes 0. The other columns get the raw field text.
				this.sprInt80E_Sheet1.Cells[(int)row,5].Value=Conversion.Val(dataTable.Rows[(int)row]["LoanOutSandingAmt"].ToString());
				this.sprInt80E_Sheet1.Cells[(int)row,6].Value=dataTable.Rows[(int)row]["LoanIntAmt"].ToString();
			}
			// The handler is called with null sender and arguments, so it must not use either of
			// them.
			this.sprInt80E_Change(null, null);
			TPITRMod1.strsql="select * from Deduction80EDetails where AssesseeNo='"+TPITRMod1.intAssesseeNo.ToString()+"'  and AY='"+TPITRMod1.strAY.ToString()+"' and Section='80EE'";
			dataTable=Connect.GetTable(TPITRMod1.strsql);
			for (short lastRow=checked((short)(dataTable.Rows.Count-1)), row=0; row<=lastRow; row=checked((short)unchecked(row+1)))
			{
				if (row>=checked(this.sprInt80EE_Sheet1.RowCount-1))
				{
					FarPoint.Win.Spread.SheetView sheetView2=this.sprInt80EE_Sheet1;
					sheetView=sheetView2;
					sheetView2.RowCount=checked(sheetView.RowCount+1);
				}
				this.sprInt80EE_Sheet1.Cells[(int)row,0].Text=dataTable.Rows[(int)row]["LoanTakenFrom"].ToString();
				this.sprInt80EE_Sheet1.Cells[(int)row,1].Value=dataTable.Rows[(int)row]["BankName"].ToString();
				this.sprInt80EE_Sheet1.Cells[(int)row,2].Value=dataTable.Rows[(int)row]["LoanACNo"].ToString();
				this.sprInt80EE_Sheet1.Cells[(int)row,3].Text=dataTable.Rows[(int)row]["LoanSanctionDate"].ToString();
				this.sprInt80EE_Sheet1.Cells[(int)row,4].Value=dataTable.Rows[(int)row]["LoanTotAmt"].ToString();
				this.sprInt80EE_Sheet1.Cells[(int)row,5].Value=Conversion.Val(dataTable.Rows[(int)row]["LoanOutSandingAmt"].ToString());
				this.sprInt80EE_Sheet1.Cells[(int)row,6].Value=dataTable.Rows[(int)row]["LoanIntAmt"].ToString();
			}
			this.sprInt80EE_Change(null, null);
			TPITRMod1.strsql="select * from Deduction80EDetails where AssesseeNo='"+TPITRMod1.intAssesseeNo.ToString()+"'  and AY='"+TPITRMod1.strAY.ToString()+"' and Section='80EEA'";
			dataTable=Connect.GetTable(TPITRMod1.strsql);
			// The total is reset before the loop so it sums only this query's rows. With no 80EEA
			// rows it stays empty.
			this.txt80EEAStampValue.Text="";
			for (short lastRow=checked((short)(dataTable.Rows.Count-1)), row=0; row<=lastRow; row=checked((short)unchecked(row+1)))
			{
				if (row>=checked(this.sprInt80EEA_Sheet1.RowCount-1))
				{
					FarPoint.Win.Spread.SheetView sheetView2=this.sprInt80EEA_Sheet1;
					sheetView=sheetView2;
					sheetView2.RowCount=checked(sheetView.RowCount+1);
				}
				// Keeps a running total by parsing the current text and adding each record's stamp
				// value. For example, records of 2500000 and 500000 leave "3000000".
				this.txt80EEAStampValue.Text=Conversions.ToString(Conversion.Val(this.txt80EEAStampValue.Text)+Conversion.Val(dataTable.Rows[(int)row]["PropertyStampValue"].ToString()));
				this.sprInt80EEA_Sheet1.Cells[(int)row,0].Text=dataTable.Rows[(int)row]["LoanTakenFrom"].ToString();
				this.sprInt80EEA_Sheet1.Cells[(int)row,1].Value=dataTable.Rows[(int)row]["BankName"].ToString();
				this.sprInt80EEA_Sheet1.Cells[(int)row,2].Value=dataTable.Rows[(int)row]["LoanACNo"].ToString();
				this.sprInt80EEA_Sheet1.Cells[(int)row,3].Text=dataTable.Rows[(int)row]["LoanSanctionDate"].ToString();
				this.sprInt80EEA_Sheet1.Cells[(int)row,4].Value=dataTable.Rows[(int)row]["LoanTotAmt"].ToString();
				this.sprInt80EEA_Sheet1.Cells[(int)row,5].Value=Conversion.Val(dataTable.Rows[(int)row]["LoanOutSandingAmt"].ToString());
				this.sprInt80EEA_Sheet1.Cells[(int)row,6].Value=dataTable.Rows[(int)row]["LoanIntAmt"].ToString();
			}
			this.sprInt80EEA_Change(null, null);
			TPITRMod1.strsql="select * from Deduction80EDetails where AssesseeNo='"+TPITRMod1.intAssesseeNo.ToString()+"'  and AY='"+TPITRMod1.strAY.ToString()+"' and Section='80EEB'";
			dataTable=Connect.GetTable(TPITRMod1.strsql);
			for (short lastRow=checked((short)(dataTable.Rows.Count-1)), row=0; row<=lastRow; row=checked((short)unchecked(row+1)))
			{
				if (row>=checked(this.sprInt80EEB_Sheet1.RowCount-1))
				{
					FarPoint.Win.Spread.SheetView sheetView2=this.sprInt80EEB_Sheet1;
					sheetView=sheetView2;
					sheetView2.RowCount=checked(sheetView.RowCount+1);
				}
				this.sprInt80EEB_Sheet1.Cells[(int)row,0].Text=dataTable.Rows[(int)row]["LoanTakenFrom"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,1].Value=dataTable.Rows[(int)row]["BankName"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,2].Value=dataTable.Rows[(int)row]["LoanACNo"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,3].Text=dataTable.Rows[(int)row]["LoanSanctionDate"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,4].Value=dataTable.Rows[(int)row]["LoanTotAmt"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,5].Value=Conversion.Val(dataTable.Rows[(int)row]["LoanOutSandingAmt"].ToString());
				this.sprInt80EEB_Sheet1.Cells[(int)row,6].Value=dataTable.Rows[(int)row]["LoanIntAmt"].ToString();
				this.sprInt80EEB_Sheet1.Cells[(int)row,7].Value=Conversion.Val(dataTable.Rows[(int)row]["VehicleRegNo"].ToString());
			}
			this.sprInt80EEB_Change(null, null);
		}
		/// <summary>
		/// Copies the saved borrowed-capital interest records for the assessee and year into
		/// sprHPInterest_Sheet1, then runs that grid's Change handler.
		/// </summary>
		private void FillHPInterestonBorrowedcapital()
		{
			// Unlike the deduction queries, AssesseeNo is placed here without quotes around it.
			TPITRMod1.strsql="Select * From HPIntBorrowCap WHERE  AssesseeNo="+TPITRMod1.intAssesseeNo.ToString()+" and AY='"+TPITRMod1.strAY+"'";
			DataTable dataTable=Connect.GetTable(TPITRMod1.strsql);
			// With no records the grid is left as it was, but the Change handler below still runs.
			if (dataTable.Rows.Count>0)
			{
				for (short lastRow=checked((short)(dataTable.Rows.Count-1)), row=0; row<=lastRow; row=checked((short)unchecked(row+1)))
				{
					// This test uses RowCount, not RowCount - 1, so the grid only grows to fit the
					// data and gets no spare row. For example, 2 records in a 1-row grid end with
					// 2 rows.
					if (row>=this.sprHPInterest_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView sheetView=this.sprHPInterest_Sheet1;
						FarPoint.Win.Spread.SheetView sheetView2=sheetView;
						sheetView.RowCount=checked(sheetView2.RowCount+1);
					}
					this.sprHPInterest_Sheet1.Cells[(int)row,0].Text=dataTable.Rows[(int)row]["HPNo"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row,1].Text=dataTable.Rows[(int)row]["InterestFrom"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row,2].Text=dataTable.Rows[(int)row]["BankName"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row,3].Text=dataTable.Rows[(int)row]["LoanACNo"].ToString();
					// The sanction date is written only when it parses as a date. Otherwise column
					// 4 keeps whatever the cell already held.
					if (Information.IsDate(dataTable.Rows[(int)row]["LoanSanctionDate"].ToString()))
					{
						this.sprHPInterest_Sheet1.Cells[(int)row,4].Text=dataTable.Rows[(int)row]["LoanSanctionDate"].ToString();
					}
					// Amounts are passed through Val and back to text, which makes them numeric
					// strings. For example, "12500.00" becomes "12500" and an empty field becomes
					// "0".
					this.sprHPInterest_Sheet1.Cells[(int)row,5].Text=Conversions.ToString(Conversion.Val(dataTable.Rows[(int)row]["LoanTotAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row,6].Text=Conversions.ToString(Conversion.Val(dataTable.Rows[(int)row]["LoanOutStandingAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row,7].Text=Conversions.ToString(Conversion.Val(dataTable.Rows[(int)row]["IntAmt"].ToString()));
				}
			}
			// This runs whether or not any rows were loaded, so derived values are recomputed even
			// for an empty result.
			this.sprHPInterest_Change(null, null);
		}
	}
}
