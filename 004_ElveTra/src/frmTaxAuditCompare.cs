/*
 * Builds a read-only comparison grid for one assessee and assessment year, where the schedule
 * figures and the audit-report figures land in columns 4 and 6 of the same rows. On load, the form
 * colours the panel and grid, fills the grid from each schedule and then from the audit report,
 * and pink-highlights every row whose two columns differ numerically. The fill methods must run
 * before the comparison, since it reads what they write. fillSchICDS chooses its query and layout
 * by year and writes only rows 2 and 3 of column 4.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmTaxAuditCompare : Form
	{
		internal virtual Panel Panel1
		{
			get { return _Panel1; }
			set { _Panel1 = value; }
		}

		internal virtual Label Label1
		{
			get { return _Label1; }
			set
			{
				// The handler is detached from the old label before the new one is stored, so
				// swapping labels never leaves the same Click handler attached twice or on a
				// discarded control.
				EventHandler handler = Label1_Click;
				if (_Label1 != null)
				{
					_Label1.Click -= handler;
				}
				_Label1 = value;
				if (_Label1 != null)
				{
					_Label1.Click += handler;
				}
			}
		}

		internal virtual Button btnOk
		{
			get { return _btnOk; }
			set { _btnOk = value; }
		}

		internal virtual FpSpread sprOI
		{
			get { return _sprOI; }
			set { _sprOI = value; }
		}

		internal virtual SheetView sprOI_Sheet1
		{
			get { return _sprOI_Sheet1; }
			set { _sprOI_Sheet1 = value; }
		}

		internal virtual Label Label3
		{
			get { return _Label3; }
			set { _Label3 = value; }
		}

		internal virtual Label Label2
		{
			get { return _Label2; }
			set { _Label2 = value; }
		}

		internal virtual Label Label4
		{
			get { return _Label4; }
			set { _Label4 = value; }
		}

		internal virtual Label lblname
		{
			get { return _lblname; }
			set { _lblname = value; }
		}

		private void frmTaxAuditCompare_Load(object sender, EventArgs e)
		{
			Control ctl = Panel1;
			// TextBackColor takes a Control by ref, so the result is cast back and reassigned to
			// the property.
			TPITRMod1.TextBackColor(ref ctl);
			Panel1 = (Panel)ctl;

			ctl = sprOI;
			TPITRMod1.TextBackColor(ref ctl);
			sprOI = (FpSpread)ctl;

			var _with1 = sprOI_Sheet1;

			this.Text = "GalreRen IT -" + lblname.Text;
			fillSchICDS();
			fillfromSchOI();
			fillSchOS();
			fillschESR();
			fillfromAuditreport();
			// ======== comparision
			{
				short i = 0;
				// The index is a short, so the loop covers rows 0 to NonEmptyRowCount - 1 as long
				// as that count fits in a short.
				var loopTo = (short)(_with1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo; i++)
				{
					// Val reads the leading number and gives 0 for blank or non-numeric text, so
					// an empty cell equals a zero: "" against "0" is not highlighted, but "1200"
					// against "1,200" is, since Val stops at the comma.
					if (Conversion.Val(_with1.Cells[i, 4].Text) != Conversion.Val(_with1.Cells[i, 6].Text))
					{
						_with1.Cells[i, 4].BackColor = Color.LightPink;
						_with1.Cells[i, 6].BackColor = Color.LightPink;
					}
				}
			}
			// a difference in row 28 is not highlighted
			if (Conversion.Val(_with1.Cells[28, 4].Text) != Conversion.Val(_with1.Cells[28, 6].Text))
			{
				_with1.Cells[28, 4].BackColor = Color.White;
				_with1.Cells[28, 6].BackColor = Color.White;
			}
		}

		private void fillSchICDS()
		{
			var _with2 = sprOI_Sheet1;
			// Single quotes are doubled because the year is spliced into the SQL text as a quoted
			// literal.
			string ay = (TPITRMod1.strAY ?? "").Replace("'", "''");
			// for AY 2024-25 and later years
			if (string.CompareOrdinal(TPITRMod1.strAY, "2024-25") >= 0)
			{
				TPITRMod1.strsql = "select ICDSAmtInc,ICDSAmtDec from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + ay + "'";
				DataTable dttbl = new DataTable();
				dttbl = Connect.GetTable(TPITRMod1.strsql);
				// Both cells start at 0 and every matching row adds to them. For example, rows
				// with increases 100 and 50 leave 150 in row 2.
				_with2.Cells[2, 4].Text = Conversions.ToString(0);
				_with2.Cells[3, 4].Text = Conversions.ToString(0);
				if (dttbl.Rows.Count > 0)
				{
					var loopTo = dttbl.Rows.Count - (1);
					int i = 0;
					for (i = 0; i <= loopTo; i++)
					{
						_with2.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(_with2.Cells[2, 4].Text) + Conversion.Val(dttbl.Rows[i]["ICDSAmtInc"].ToString()));
						_with2.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(_with2.Cells[3, 4].Text) + Conversion.Val(dttbl.Rows[i]["ICDSAmtDec"].ToString()));
					}
				}
				return;
			}
			else
			{
				// for AY 2023-24 and earlier year
				TPITRMod1.strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc  from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + ay + "' group by ICDSDesc";
				DataTable dttblx = new DataTable();
				dttblx = Connect.GetTable(TPITRMod1.strsql);
				double total = 0;
				if (dttblx.Rows.Count > 0)
				{
					var loopTo1 = dttblx.Rows.Count - (1);
					int i = 0;
					for (i = 0; i <= loopTo1; i++)
						total = total + Conversions.ToDouble(dttblx.Rows[i]["ICDSAmount"].ToString());
				}
				// The grouped sums are netted into one total, and its sign picks the row. For
				// example, 500 and -200 give 300 in row 2, while -300 puts 300 in row 3.
				if (total > 0d)
					// any amount which are ADD increase into 2(a)
					_with2.Cells[2, 4].Text = Conversions.ToString(total);
				else
					_with2.Cells[3, 4].Text = Conversions.ToString(-total);
			}
		}
	}
}
