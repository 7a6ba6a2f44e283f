using System;
using System.Data;
using System.Windows.Forms;
using System.Xml.XPath;
using System.Data.Common;
using ElvaTec;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR1U_25 : System.Windows.Forms.Form
	{

		private void FillTDSTCSDetails()
		{
			int _TDS = 0, _TDSProperty = 0, _TCS = 0;

			int _26QC = 0;

			DataTable _Tab = new DataTable();
			TPITRMod1.strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed,Section from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			_Tab = Connect.GetTable(TPITRMod1.strsql);
			if (_Tab.Rows.Count > 0)
			{
				for (int i = 0; i <= _Tab.Rows.Count - 1; i++)
				{
					if (_TDS >= sprTDS16AB_Sheet1.RowCount)
						sprTDS16AB_Sheet1.RowCount += 1;
					if (_TDSProperty >= sprTDS16A_Sheet1.RowCount)
						sprTDS16A_Sheet1.RowCount += 1;
					if (_TCS >= sprTCS_Sheet1.RowCount)
						sprTCS_Sheet1.RowCount += 1;
					if (_26QC >= sprTDS26QC_Sheet1.RowCount)
						sprTDS26QC_Sheet1.RowCount += 1;

					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(_Tab.Rows[i]["Description"].ToString(), "from Salary", false) == 0)
					{
						//From Salary (TDS)
						sprTDS16AB_Sheet1.Cells[_TDS, 0].Text = _Tab.Rows[i]["DeductorTAN"].ToString();
						sprTDS16AB_Sheet1.Cells[_TDS, 1].Text = _Tab.Rows[i]["DeductorName"].ToString();
						sprTDS16AB_Sheet1.Cells[_TDS, 2].Text = _Tab.Rows[i]["AmountPaid"].ToString();
						sprTDS16AB_Sheet1.Cells[_TDS, 3].Text = _Tab.Rows[i]["TaxDeducted"].ToString();
						_TDS += 1;
					}
					else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(_Tab.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						sprTCS_Sheet1.Cells[_TCS, 0].Text = _Tab.Rows[i]["DeductorTAN"].ToString();
						sprTCS_Sheet1.Cells[_TCS, 1].Text = _Tab.Rows[i]["DeductorName"].ToString();
						sprTCS_Sheet1.Cells[_TCS, 2].Text = Conversions.ToString(Conversion.Val(_Tab.Rows[i]["AmountPaid"].ToString()));
						sprTCS_Sheet1.Cells[_TCS, 3].Text = _Tab.Rows[i]["DeductedYear"].ToString();
						sprTCS_Sheet1.Cells[_TCS, 4].Value = Conversion.Val(_Tab.Rows[i]["TaxDeducted"].ToString());
						sprTCS_Sheet1.Cells[_TCS, 5].Value = Conversion.Val(_Tab.Rows[i]["AmountClaimed"].ToString());
						_TCS += 1;
					}
					else if (!TPITRMod1.CheckPAN(Conversions.ToString(_Tab.Rows[i]["DeductorTAN"])))
					{
						sprTDS26QC_Sheet1.Cells[_26QC, 0].Text = _Tab.Rows[i]["DeductorTAN"].ToString();
						//PAN in TDSDetails-TAN
						sprTDS26QC_Sheet1.Cells[_26QC, 2].Text = _Tab.Rows[i]["DeductorName"].ToString();
						sprTDS26QC_Sheet1.Cells[_26QC, 3].Text = Conversions.ToString(Conversion.Val(_Tab.Rows[i]["AmountPaid"].ToString()));
						sprTDS26QC_Sheet1.Cells[_26QC, 4].Text = _Tab.Rows[i]["DeductedYear"].ToString();
						sprTDS26QC_Sheet1.Cells[_26QC, 5].Value = Conversion.Val(_Tab.Rows[i]["TaxDeducted"].ToString());
						sprTDS26QC_Sheet1.Cells[_26QC, 6].Value = Conversion.Val(_Tab.Rows[i]["AmountClaimed"].ToString());

						//Section of income
						if (_Tab.Rows[i]["Section"].ToString().Contains("-"))
							sprTDS26QC_Sheet1.Cells[_26QC, 7].Text = _Tab.Rows[i]["Section"].ToString().Split('-')[0].Trim();
						else
							sprTDS26QC_Sheet1.Cells[_26QC, 7].Text = _Tab.Rows[i]["Section"].ToString().Trim();
						_26QC += 1;
					}
					else
					{
						sprTDS16A_Sheet1.Cells[_TDSProperty, 0].Text = _Tab.Rows[i]["DeductorTAN"].ToString();
						sprTDS16A_Sheet1.Cells[_TDSProperty, 1].Text = _Tab.Rows[i]["DeductorName"].ToString();
						sprTDS16A_Sheet1.Cells[_TDSProperty, 2].Text = Conversions.ToString(Conversion.Val(_Tab.Rows[i]["AmountPaid"].ToString()));
						sprTDS16A_Sheet1.Cells[_TDSProperty, 3].Text = _Tab.Rows[i]["DeductedYear"].ToString();
						sprTDS16A_Sheet1.Cells[_TDSProperty, 4].Text = _Tab.Rows[i]["TaxDeducted"].ToString();
						sprTDS16A_Sheet1.Cells[_TDSProperty, 5].Text = _Tab.Rows[i]["AmountClaimed"].ToString();

						//Section of income
						if (_Tab.Rows[i]["Section"].ToString().Contains("-"))
							sprTDS16A_Sheet1.Cells[_TDSProperty, 6].Text = _Tab.Rows[i]["Section"].ToString().Split('-')[0].Trim();
						else
							sprTDS16A_Sheet1.Cells[_TDSProperty, 6].Text = _Tab.Rows[i]["Section"].ToString().Trim();
						_TDSProperty += 1;
					}
				}

			}

			//Total
			sprTDS16A_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTDS16AB_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0));
			sprTCS_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
			sprTDS26QC_Change(null, null);
		}
	}
}
