/*
 * Holds part of a partial form class: properties that wrap its labels, text boxes, a check box and
 * a masked date box; handlers for closing the form and for function keys; a background-worker
 * entry point; and a loader that fills the form's print-detail DataTable fields. Some text-box
 * setters move a TextChanged subscription from the old control to the new one, so edits reach
 * shared handlers such as txtITRUSal_TextChanged. Function keys F2 to F11 call the same Pic…_Click
 * handlers that the click events use. FillITRDetails reads IT_TablePrint through Connect.GetTable,
 * using TPITRMod1's assessee number and year, and stores one table per description in the form's
 * fields.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24
	{

		#region "Controls"

		/// <summary>
		/// A plain control property. The getter returns the backing field, and the setter is marked
		/// Synchronized, so it takes the instance lock while it stores the new control. The other
		/// Label properties follow this same shape with no event wiring.
		/// </summary>
		internal virtual Label Label522
		{
			get
			{
				return _Label522;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label522 = value;
			}
		}

		internal virtual Label Label523
		{
			get
			{
				return _Label523;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label523 = value;
			}
		}

		/// <summary>
		/// This box is stored without event wiring, so the setter attaches no handler and editing
		/// it starts nothing from here.
		/// </summary>
		internal virtual TextBox txtITRUtotInconLastValidRet
		{
			get
			{
				return _txtITRUtotInconLastValidRet;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUtotInconLastValidRet = value;
			}
		}

		internal virtual Label Label524
		{
			get
			{
				return _Label524;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label524 = value;
			}
		}

		/// <summary>
		/// Besides storing the control, this setter moves the TextChanged subscription. It unhooks
		/// txtITRUTotHead_TextChanged from the control being replaced before it hooks the handler
		/// onto the new one.
		/// </summary>
		internal virtual TextBox txtITRUTotHead
		{
			get
			{
				return _txtITRUTotHead;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The null check skips the detach on the first assignment, while the field is
				// still null. Detaching before the swap stops the replaced control from still
				// calling the handler.
				if (_txtITRUTotHead != null)
				{
					_txtITRUTotHead.TextChanged -= txtITRUTotHead_TextChanged;
				}

				// If null is assigned, the field becomes null and the next check subscribes
				// nothing, so the handler stays disconnected until a real control is set.
				_txtITRUTotHead = value;
				if (_txtITRUTotHead != null)
				{
					_txtITRUTotHead.TextChanged += txtITRUTotHead_TextChanged;
				}
			}
		}

		internal virtual Label Label525
		{
			get
			{
				return _Label525;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label525 = value;
			}
		}

		internal virtual Label Label526
		{
			get
			{
				return _Label526;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label526 = value;
			}
		}

		/// <summary>
		/// This box, txtITRUHP, txtITRUOS, txtITRUBP and txtITRUSal all subscribe the one handler
		/// txtITRUSal_TextChanged. An edit in any of the five runs the same code, and a change to
		/// that handler affects all five.
		/// </summary>
		internal virtual TextBox txtITRUCG
		{
			get
			{
				return _txtITRUCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUCG != null)
				{
					_txtITRUCG.TextChanged -= txtITRUSal_TextChanged;
				}

				_txtITRUCG = value;
				if (_txtITRUCG != null)
				{
					_txtITRUCG.TextChanged += txtITRUSal_TextChanged;
				}
			}
		}

		internal virtual Label Label527
		{
			get
			{
				return _Label527;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label527 = value;
			}
		}

		internal virtual TextBox txtITRUHP
		{
			get
			{
				return _txtITRUHP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUHP != null)
				{
					_txtITRUHP.TextChanged -= txtITRUSal_TextChanged;
				}

				_txtITRUHP = value;
				if (_txtITRUHP != null)
				{
					_txtITRUHP.TextChanged += txtITRUSal_TextChanged;
				}
			}
		}

		internal virtual Label Label528
		{
			get
			{
				return _Label528;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label528 = value;
			}
		}

		internal virtual TextBox txtITRUOS
		{
			get
			{
				return _txtITRUOS;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUOS != null)
				{
					_txtITRUOS.TextChanged -= txtITRUSal_TextChanged;
				}

				_txtITRUOS = value;
				if (_txtITRUOS != null)
				{
					_txtITRUOS.TextChanged += txtITRUSal_TextChanged;
				}
			}
		}

		internal virtual Label Label529
		{
			get
			{
				return _Label529;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label529 = value;
			}
		}

		internal virtual Label Label530
		{
			get
			{
				return _Label530;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label530 = value;
			}
		}

		internal virtual Label Label531
		{
			get
			{
				return _Label531;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label531 = value;
			}
		}

		/// <summary>
		/// Unlike txtITRUTotHead, this total box gets no TextChanged subscription from its setter,
		/// so typing here runs no handler wired in this class.
		/// </summary>
		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return _txtITRUTotIncPartBTI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual TextBox txtITRUBP
		{
			get
			{
				return _txtITRUBP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUBP != null)
				{
					_txtITRUBP.TextChanged -= txtITRUSal_TextChanged;
				}

				_txtITRUBP = value;
				if (_txtITRUBP != null)
				{
					_txtITRUBP.TextChanged += txtITRUSal_TextChanged;
				}
			}
		}

		internal virtual Label Label532
		{
			get
			{
				return _Label532;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label532 = value;
			}
		}

		internal virtual Label Label533
		{
			get
			{
				return _Label533;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label533 = value;
			}
		}

		/// <summary>
		/// The refundable box is wired to txtITRUAmtPayable_TextChanged rather than to a handler
		/// named after itself, so a change here runs that payable handler.
		/// </summary>
		internal virtual TextBox txtITRUAmtRefundable
		{
			get
			{
				return _txtITRUAmtRefundable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUAmtRefundable != null)
				{
					_txtITRUAmtRefundable.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRUAmtRefundable = value;
				if (_txtITRUAmtRefundable != null)
				{
					_txtITRUAmtRefundable.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		/// <summary>
		/// Setting this property again to the same control detaches the handler and then reattaches
		/// it, so the handler still ends up subscribed exactly once.
		/// </summary>
		internal virtual TextBox txtITRUSal
		{
			get
			{
				return _txtITRUSal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtITRUSal != null)
				{
					_txtITRUSal.TextChanged -= txtITRUSal_TextChanged;
				}

				_txtITRUSal = value;
				if (_txtITRUSal != null)
				{
					_txtITRUSal.TextChanged += txtITRUSal_TextChanged;
				}
			}
		}

		internal virtual Label Label534
		{
			get
			{
				return _Label534;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label534 = value;
			}
		}

		internal virtual Label Label535
		{
			get
			{
				return _Label535;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label535 = value;
			}
		}

		internal virtual Label Label536
		{
			get
			{
				return _Label536;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}

		internal virtual Label Label537
		{
			get
			{
				return _Label537;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}

		internal virtual Label Label538
		{
			get
			{
				return _Label538;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}

		internal virtual Label Label539
		{
			get
			{
				return _Label539;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label539 = value;
			}
		}

		internal virtual Label Label540
		{
			get
			{
				return _Label540;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label540 = value;
			}
		}

		internal virtual Label Label541
		{
			get
			{
				return _Label541;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label541 = value;
			}
		}

		internal virtual Label Label542
		{
			get
			{
				return _Label542;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label542 = value;
			}
		}

		/// <summary>
		/// The check box is stored without event wiring. Toggling it runs nothing from this setter.
		/// </summary>
		internal virtual CheckBox chkPDF
		{
			get
			{
				return _chkPDF;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}

		internal virtual Label Label543
		{
			get
			{
				return _Label543;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label543 = value;
			}
		}

		/// <summary>
		/// The masked date box is stored the same plain way, with no handler attached.
		/// </summary>
		internal virtual MaskedTextBox mskDate148
		{
			get
			{
				return _mskDate148;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDate148 = value;
			}
		}

		/// <summary>
		/// Uses the same detach-then-attach pattern to keep txtDINNo_TextChanged bound to whichever
		/// control is current.
		/// </summary>
		internal virtual TextBox txtDINNo
		{
			get
			{
				return _txtDINNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtDINNo != null)
				{
					_txtDINNo.TextChanged -= txtDINNo_TextChanged;
				}

				_txtDINNo = value;
				if (_txtDINNo != null)
				{
					_txtDINNo.TextChanged += txtDINNo_TextChanged;
				}
			}
		}

		internal virtual Label Label544
		{
			get
			{
				return _Label544;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label544 = value;
			}
		}

		internal virtual Label Label545
		{
			get
			{
				return _Label545;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label545 = value;
			}
		}

		#endregion

		#region "Events"

		/// <summary>
		/// When the form closes, this builds a new clsReturnFile and calls ReadFile with the
		/// File_No of the first row of dtAssesseeInfo. It never sets e.Cancel, so the close is not
		/// stopped here.
		/// </summary>
		private void frmITR3_FormClosing(object sender, FormClosingEventArgs e)
		{
			clsReturnFile oFile = new clsReturnFile();
			// dtAssesseeInfo must hold at least one row at this point, or Rows[0] throws. A DBNull
			// File_No turns into an empty string through ToString.
			oFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}

		/// <summary>
		/// Maps F2 through F11 to click handlers. Exactly one branch runs for a matching key, and
		/// any other key, such as F1 or F12, falls through untouched with e.Handled left as it was.
		/// </summary>
		private void frmITR3_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				// For a reference-type sender, GetObjectValue returns it unchanged. The
				// KeyEventArgs is passed on as the click handler's event argument.
				PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F3)
			{
				PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F4)
			{
				PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F5)
			{
				// F5 calls the acknowledgement handler directly on the thread that raised KeyDown,
				// whereas bwAck_DoWork calls the same handler from a background worker.
				PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F6)
			{
				PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F7)
			{
				picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F8)
			{
				PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F9)
			{
				PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F10)
			{
				PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F11)
			{
				PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
		}

		#endregion

		#region Generate Acknowledgement

		/// <summary>
		/// Runs when the BackgroundWorker starts with RunWorkerAsync, on a thread-pool thread
		/// rather than the UI thread. It passes its sender and DoWorkEventArgs straight to
		/// PicNonEReturnAckno_Click and sets no e.Result.
		/// </summary>
		private void bwAck_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{
			PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
		}

		#endregion

		/// <summary>
		/// Fills the print-detail table fields. In "Saved" mode each description is fetched by its
		/// own query. Any other mode, including null, fills every field from one query, so either
		/// way all 23 fields end up assigned.
		/// </summary>
		void FillITRDetails(string strMode)
		{
			// Prepares the assessment year for a single-quoted SQL literal. A null year becomes
			// empty, each backslash is doubled and each single quote is doubled, so A'B becomes
			// A''B and A\B becomes A\\B.
			string strAYValue = (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''");

			// A null mode is turned into an empty string and so reaches default. Any value other
			// than the exact, case-sensitive "Saved" also goes to default.
			switch (strMode ?? "")
			{
				case "Saved":
				{
					// Each query filters IT_TablePrint by the assessee number (written unquoted),
					// the escaped year, type ITR-3 and one Description, and the result goes to the
					// matching field. TPITRMod1.strsql is shared and overwritten by every query,
					// so after this block it holds the ESOP query.
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='Sal_89A'";
					dtSal_89A = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_2dDed'";
					dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_2a'";
					dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_Improve'";
					dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_10dDed'";
					dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'";
					dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_Land'";
					dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='LTCG_LandDed'";
					dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
					dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_6FDed'";
					dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_2a'";
					dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_LandDed'";
					dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_Land'";
					dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);

					// The PL_ and BP_ descriptions follow the same pattern. Each result goes to
					// its own field, so the order of these queries does not change the outcome.
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_TR_OOR'";
					dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_TR_ODE'";
					dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_AOI'";
					dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_OthEx'";
					dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_BadD'";
					dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_OthBadD'";
					dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='PL_44AE'";
					dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='BP_Exempt'";
					dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='BP_IncCredited'";
					dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);

					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='ESOP'";
					dtESOP = Connect.GetTable(TPITRMod1.strsql);

					break;
				}

				// Fetches one table for AssesseeNo '-1' with no Description filter and uses it as
				// a template for every field. This gives each table the IT_TablePrint column
				// layout without tying it to the current assessee number.
				default:
				{
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAYValue + "' and ITRType='ITR-3'";
					dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
					// DataTable.Copy duplicates both schema and rows, so each field owns a
					// separate table and adding rows to one leaves the others unchanged.
					// dtLTCG_2dDed must be fetched first, because every copy is taken from it.
					dtLTCG_10dDed = dtLTCG_2dDed.Copy();
					dtLTCG_Improve = dtLTCG_2dDed.Copy();
					dtLTCG_DeemedInc = dtLTCG_2dDed.Copy();
					dtLTCG_Land = dtLTCG_2dDed.Copy();
					dtLTCG_LandDed = dtLTCG_2dDed.Copy();
					dtLTCG_2a = dtLTCG_2dDed.Copy();
					dtSTCG_DeemedCG = dtLTCG_2dDed.Copy();
					dtSTCG_6FDed = dtLTCG_2dDed.Copy();
					dtSTCG_LandDed = dtLTCG_2dDed.Copy();
					dtSTCG_Land = dtLTCG_2dDed.Copy();
					dtSTCG_2a = dtLTCG_2dDed.Copy();

					dtPL_TR_OOR = dtLTCG_2dDed.Copy();
					dtPL_TR_ODE = dtLTCG_2dDed.Copy();
					dtPL_AOI = dtLTCG_2dDed.Copy();
					dtPL_OthEx = dtLTCG_2dDed.Copy();
					dtPL_BadD = dtLTCG_2dDed.Copy();
					dtPL_OthBadD = dtLTCG_2dDed.Copy();
					dtPL_44AE = dtLTCG_2dDed.Copy();
					dtBP_Exempt = dtLTCG_2dDed.Copy();
					dtBP_IncCredited = dtLTCG_2dDed.Copy();
					// dtSal_89A and dtESOP are copied here as well, which keeps this branch
					// assigning the same set of fields as the "Saved" branch.
					dtSal_89A = dtLTCG_2dDed.Copy();
					dtESOP = dtLTCG_2dDed.Copy();

					break;
				}
			}
		}
	}
}
