/*
 * Copies the audit, business-activity and GST parts of a deserialized ITR3 return into this form's
 * controls. ImportPartA_GEN2 turns single-letter flags into "Yes"/"No" combo text, check-box
 * states or combo indexes, and shows parsed date strings as dd/MM/yyyy. It copies list entries
 * into spreadsheet sheets, using the class member i as the row index; i is reset to zero before
 * each list. Business activities are loaded even when AuditInfo is null, and GST rows only when
 * ScheduleGST is present.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads ITR3 without reassigning it. Any control whose source part is null or unmatched
		/// keeps its current contents, so a null AuditInfo leaves every audit control as it was.
		/// </summary>
		public void ImportPartA_GEN2(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo))
			{
				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg))
				{
					// Operators.CompareString with false compares binary and case-sensitive, so
					// "y" or any value other than "Y" shows "No". A null flag is skipped by the
					// check above and leaves the combo unchanged.
					if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg, "Y", false) == 0)
					{
						cboSec44AAYesNo.Text = "Yes";
					}
					else
					{
						cboSec44AAYesNo.Text = "No";
					}
				}

				// There is no null check here, and CompareString treats null as an empty string,
				// so a missing flag gives "No".
				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.IncDclrdUs, "Y", false) == 0)
				{
					cboIncDclrdUs.Text = "Yes";
				}
				else
				{
					cboIncDclrdUs.Text = "No";
				}

				// This is a three-way mapping: "Y" selects index 0, "N" index 1 and "M" index 2.
				// Any other value, including null, leaves the current selection in place.
				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "Y", false) == 0)
				{
					cboTotalSalesExcOneCr.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "N", false) == 0)
				{
					cboTotalSalesExcOneCr.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "M", false) == 0)
				{
					cboTotalSalesExcOneCr.SelectedIndex = 2;
				}

				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AgrOFAllAmtsRcvd, "Y", false) == 0)
				{
					cboAgrOFAllAmtsRcvd.Text = "Yes";
				}
				else
				{
					cboAgrOFAllAmtsRcvd.Text = "No";
				}

				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AgrOFAllPayMade, "Y", false) == 0)
				{
					cboAgrOFAllPayMade.Text = "Yes";
				}
				else
				{
					cboAgrOFAllPayMade.Text = "No";
				}

				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec44ABflg, "Y", false) == 0)
				{
					cboSec44ABabYesNo.Text = "Yes";
				}
				else
				{
					cboSec44ABabYesNo.Text = "No";
				}

				if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AuditAccountantFlg, "Y", false) == 0)
				{
					cboAccountant.Text = "Yes";
				}
				else
				{
					cboAccountant.Text = "No";
				}

				// Only null is skipped here. Any other string goes straight to Conversions.ToDate,
				// which throws if the string can't be parsed.
				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
				{
					mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
				}

				txtAuditorName.Text = ITR3.PartA_GEN2.AuditInfo.AuditorName;
				txtAuditorMembershipNo.Text = ITR3.PartA_GEN2.AuditInfo.AuditorMemNo;
				txtAuditorNameProprietorshipFirm.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmName;
				txtAuditFirmRegNo.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmRegNo;
				mskAudFrmPAN.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmPAN;
				txtAudFrmAadhaar.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmAadhaar;

				// Unlike the furnishing date, this uses IsDate, so a missing or unparsable audit
				// date leaves the masked box unchanged instead of throwing.
				if (Information.IsDate(ITR3.PartA_GEN2.AuditInfo.AuditDate))
				{
					mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
				}

				txtAuditReportAckNo.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AckNum44AB);

				txtAuditReportUDIN.Text = ITR3.PartA_GEN2.AuditInfo.UDIN;

				// The condition code picks one box: "bi" for sales, "bii" for the four section
				// boxes read from BiiDetails, and "biii" for other. The sales and other boxes are
				// cleared for non-matching codes. The four section boxes are only written when the
				// code is "bii", so they otherwise keep their old state.
				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB))
				{
					if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "bi", false) == 0)
					{
						chk44ABsales.Checked = true;
					}
					else
					{
						chk44ABsales.Checked = false;
					}
					if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "bii", false) == 0)
					{
						if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AD, "Y", false) == 0)
						{
							chk44AD.Checked = true;
						}
						else
						{
							chk44AD.Checked = false;
						}
						if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44ADA, "Y", false) == 0)
						{
							chk44ADA.Checked = true;
						}
						else
						{
							chk44ADA.Checked = false;
						}
						if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AE, "Y", false) == 0)
						{
							chk44AE.Checked = true;
						}
						else
						{
							chk44AE.Checked = false;
						}
						if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44BB, "Y", false) == 0)
						{
							chk44BB.Checked = true;
						}
						else
						{
							chk44BB.Checked = false;
						}
					}

					if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "biii", false) == 0)
					{
						chk44ABOther.Checked = true;
					}
					else
					{
						chk44ABOther.Checked = false;
					}
				}

				// A null flag compares equal to an empty string, so the box is unchecked.
				chk92E.Checked = Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec92Eflg, "Y", false) == 0;

				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E))
				{
					if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit))
					{
						msk92E.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
					}

					txt92EAckno.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.AckNum92E);
				}

				// A sheet grows by one row when i reaches its last row, which keeps a spare row
				// below the data. For example, with RowCount 3 and i = 2, RowCount becomes 4 and
				// row 2 is filled. Entries with an empty or null AuditedSection write nothing and
				// don't advance i. The combo ends up with whatever the last entry set.
				i = 0;
				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails))
				{
					foreach (ITR3U_24MainJson.ITRJSon.AuditdetailJSon item in ITR3.PartA_GEN2.AuditInfo.AuditDetails)
					{
						if (Operators.CompareString(item.AuditedSection, "", false) != 0)
						{
							cboAuditSec.Text = "Yes";
							if (i >= checked(sprAuditSec_Sheet1.RowCount - 1))
							{
								sprAuditSec_Sheet1.RowCount = checked(sprAuditSec_Sheet1.RowCount + 1);
							}

							sprAuditSec_Sheet1.Cells[i, 0].Text = item.AuditedSection;
							sprAuditSec_Sheet1.Cells[i, 1].Value = item.AuditFlag;
							if (Information.IsDate(item.DateOfAudit))
							{
								sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateOfAudit), "dd/MM/yyyy");
							}

							sprAuditSec_Sheet1.Cells[i, 3].Value = item.OthAuditDtls;
							sprAuditSec_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AckNumOth);
							i = checked(i + 1);
						}
						else
						{
							cboAuditSec.Text = "No";
						}
					}
				}

				i = 0;
				if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) && !Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails))
				{
					foreach (ITR3U_24MainJson.ITRJSon.AuditReportDetailsJSon item in ITR3.PartA_GEN2.AuditInfo.AuditReportDetails)
					{
						if (Operators.CompareString(item.AuditedSection, "", false) != 0)
						{
							cboAuditAct.Text = "Yes";
							if (Operators.CompareString(item.AuditReportAct, "", false) != 0)
							{
								// Growth here depends on the list's Count rather than on i. A row
								// is added for each written entry while Count is at least RowCount
								// - 1. For example, with Count 2 and RowCount 2, the first entry
								// makes RowCount 3, and the second adds nothing because 2 < 2 is
								// false.
								if (checked(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails.Count) >= checked(sprAuditReport_Sheet1.RowCount - 1))
								{
									sprAuditReport_Sheet1.RowCount = checked(sprAuditReport_Sheet1.RowCount + 1);
								}

								sprAuditReport_Sheet1.Cells[i, 0].Value = item.AuditReportAct;
								sprAuditReport_Sheet1.Cells[i, 1].Value = item.AuditedSection;
								if (Operators.CompareString(item.OtherITActFlag, "Y", false) == 0)
								{
									sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
								}
								else
								{
									sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
								}

								if (Information.IsDate(item.DateOfAudit))
								{
									sprAuditReport_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(item.DateOfAudit), "dd/MM/yyyy");
								}

								sprAuditReport_Sheet1.Cells[i, 4].Value = item.AuditReportActOthers;
								if (Operators.CompareString(item.OthAuditDtlsOthThanITAct, "Y", false) == 0)
								{
									sprAuditReport_Sheet1.Cells[i, 5].Value = "Yes";
								}
								else
								{
									sprAuditReport_Sheet1.Cells[i, 5].Value = "No";
								}
							}
							// i advances even when AuditReportAct is empty, so that entry leaves a
							// blank row in the sheet.
							i = checked(i + 1);
						}
						else
						{
							cboAuditAct.Text = "No";
						}
					}
				}
			}

			i = 0;
			// This runs outside the AuditInfo block, using the same growth rule and a fresh row
			// index.
			if (!Information.IsNothing(ITR3.PartA_GEN2.NatOfBus))
			{
				foreach (ITR3U_24MainJson.ITRJSon.NatureofbusinessJSon item in ITR3.PartA_GEN2.NatOfBus.NatureOfBusiness)
				{
					if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
					{
						sprBusinessActivity_Sheet1.RowCount = checked(sprBusinessActivity_Sheet1.RowCount + 1);
					}

					sprBusinessActivity_Sheet1.Cells[i, 0].Text = item.Code;
					sprBusinessActivity_Sheet1.Cells[i, 1].Text = item.TradeName1;
					sprBusinessActivity_Sheet1.Cells[i, 2].Text = item.Description;
					i = checked(i + 1);
				}
			}

			if (!Information.IsNothing(ITR3.ScheduleGST))
			{
				i = 0;
				// Column 0 holds the GSTIN as text. Column 1 takes the amount as a cell Value
				// rather than Text, so the sheet keeps it as a number.
				foreach (ITR3U_24MainJson.ITRJSon.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson item in ITR3.ScheduleGST.TurnoverGrsRcptForGSTIN)
				{
					if (i >= checked(sprGST_Sheet1.RowCount - 1))
					{
						sprGST_Sheet1.RowCount = checked(sprGST_Sheet1.RowCount + 1);
					}

					sprGST_Sheet1.Cells[i, 0].Text = item.GSTINNo;
					sprGST_Sheet1.Cells[i, 1].Value = item.AmtTurnGrossRcptGSTIN;
					i = checked(i + 1);
				}
			}
		}
	}
}
