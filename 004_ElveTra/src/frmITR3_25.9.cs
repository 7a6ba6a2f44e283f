/*
 * Partial form class that exposes designer controls through synchronized properties and handles
 * closing, function-key shortcuts and a background worker. Most setters for grids, check boxes,
 * link labels, buttons and pictures detach their handlers from the control being replaced and then
 * attach them to the incoming one, so each control carries at most one subscription per event. F2
 * to F11 reuse existing click handlers such as PicSave_Click, and the background worker reuses the
 * F5 handler. On closing, the form reads the return file named by File_No from the first row of
 * dtAssesseeInfo.
 */
using Keys = System.Windows.Forms.Keys;
using System;
using System.ComponentModel;
using System.Drawing.Drawing2D;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using OpenQA.Selenium;
using System.Xml.Serialization;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		internal virtual FpSpread sprInt80EE
		{
			get { return _sprInt80EE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All three handlers are built fresh on every call; the later -= still removes the
				// earlier subscription because delegates compare equal when they wrap the same
				// target and method.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprInt80EE_Advance);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprInt80EE_MouseDown);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprInt80EE_Change);
				// Null on the first assignment, when there is no earlier grid to detach from;
				// assigning null later only detaches, since the second check then skips attaching.
				if (_sprInt80EE != null)
				{
					_sprInt80EE.Advance -= advanceHandler;
					((Control)_sprInt80EE).MouseDown -= mouseDownHandler;
					_sprInt80EE.Change -= changeHandler;
				}
				// The field is swapped between detaching and attaching, so Advance, MouseDown and
				// Change end up bound only to the new grid and never to both.
				_sprInt80EE = value;
				if (_sprInt80EE != null)
				{
					_sprInt80EE.Advance += advanceHandler;
					((Control)_sprInt80EE).MouseDown += mouseDownHandler;
					_sprInt80EE.Change += changeHandler;
				}
			}
		}

		/// <summary>
		/// The sheet property stores the reference and wires no events; all event wiring goes
		/// through the owning FpSpread property.
		/// </summary>
		internal virtual SheetView sprInt80EE_Sheet1
		{
			get { return _sprInt80EE_Sheet1; }
			// Synchronized on an instance member locks on the form itself, so concurrent setters
			// on this form run one at a time.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprInt80EE_Sheet1 = value; }
		}

		internal virtual FpSpread sprInt80E
		{
			get { return _sprInt80E; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same detach, swap and attach sequence as sprInt80EE, bound to the sprInt80E
				// handlers.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprInt80E_Advance);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprInt80E_MouseDown);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprInt80E_Change);
				if (_sprInt80E != null)
				{
					_sprInt80E.Advance -= advanceHandler;
					((Control)_sprInt80E).MouseDown -= mouseDownHandler;
					_sprInt80E.Change -= changeHandler;
				}
				_sprInt80E = value;
				if (_sprInt80E != null)
				{
					_sprInt80E.Advance += advanceHandler;
					((Control)_sprInt80E).MouseDown += mouseDownHandler;
					_sprInt80E.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprInt80E_Sheet1
		{
			get { return _sprInt80E_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprInt80E_Sheet1 = value; }
		}

		internal virtual Label Label526
		{
			get { return _Label526; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label526 = value; }
		}

		/// <summary>
		/// Plain stored reference with no events; any text shown here is set elsewhere.
		/// </summary>
		internal virtual TextBox txtTot80EEB
		{
			get { return _txtTot80EEB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot80EEB = value; }
		}

		internal virtual Label Label527
		{
			get { return _Label527; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label527 = value; }
		}

		internal virtual Label Label528
		{
			get { return _Label528; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label528 = value; }
		}

		internal virtual FpSpread sprInt80EEA
		{
			get { return _sprInt80EEA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same pattern again, wired to the sprInt80EEA handlers for Advance, MouseDown and
				// Change.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprInt80EEA_Advance);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprInt80EEA_MouseDown);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprInt80EEA_Change);
				if (_sprInt80EEA != null)
				{
					_sprInt80EEA.Advance -= advanceHandler;
					((Control)_sprInt80EEA).MouseDown -= mouseDownHandler;
					_sprInt80EEA.Change -= changeHandler;
				}
				_sprInt80EEA = value;
				if (_sprInt80EEA != null)
				{
					_sprInt80EEA.Advance += advanceHandler;
					((Control)_sprInt80EEA).MouseDown += mouseDownHandler;
					_sprInt80EEA.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprInt80EEA_Sheet1
		{
			get { return _sprInt80EEA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprInt80EEA_Sheet1 = value; }
		}

		internal virtual TextBox txt80EEAStampValue
		{
			get { return _txt80EEAStampValue; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txt80EEAStampValue = value; }
		}

		internal virtual Label lbl80EEA
		{
			get { return _lbl80EEA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lbl80EEA = value; }
		}

		internal virtual Label Label529
		{
			get { return _Label529; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label529 = value; }
		}

		internal virtual TextBox txtTot80EEA
		{
			get { return _txtTot80EEA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot80EEA = value; }
		}

		internal virtual FpSpread sprInt80EEB
		{
			get { return _sprInt80EEB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same pattern, wired to the sprInt80EEB handlers.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprInt80EEB_Advance);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprInt80EEB_MouseDown);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprInt80EEB_Change);
				if (_sprInt80EEB != null)
				{
					_sprInt80EEB.Advance -= advanceHandler;
					((Control)_sprInt80EEB).MouseDown -= mouseDownHandler;
					_sprInt80EEB.Change -= changeHandler;
				}
				_sprInt80EEB = value;
				if (_sprInt80EEB != null)
				{
					_sprInt80EEB.Advance += advanceHandler;
					((Control)_sprInt80EEB).MouseDown += mouseDownHandler;
					_sprInt80EEB.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprInt80EEB_Sheet1
		{
			get { return _sprInt80EEB_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprInt80EEB_Sheet1 = value; }
		}

		internal virtual TextBox txtTot80C
		{
			get { return _txtTot80C; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot80C = value; }
		}

		internal virtual Label Label530
		{
			get { return _Label530; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label530 = value; }
		}

		internal virtual FpSpread spr80CDetails
		{
			get { return _spr80CDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Builds the same three handlers in a different order; the order of += and -=
				// makes no difference to which events end up subscribed.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80CDetails_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(spr80CDetails_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80CDetails_MouseDown);
				if (_spr80CDetails != null)
				{
					_spr80CDetails.Advance -= advanceHandler;
					_spr80CDetails.Change -= changeHandler;
					((Control)_spr80CDetails).MouseDown -= mouseDownHandler;
				}
				_spr80CDetails = value;
				if (_spr80CDetails != null)
				{
					_spr80CDetails.Advance += advanceHandler;
					_spr80CDetails.Change += changeHandler;
					((Control)_spr80CDetails).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView spr80CDetails_Sheet1
		{
			get { return _spr80CDetails_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _spr80CDetails_Sheet1 = value; }
		}

		internal virtual Label Label531
		{
			get { return _Label531; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label531 = value; }
		}

		internal virtual TextBox txtTotalLTCGImmblPrprty
		{
			get { return _txtTotalLTCGImmblPrprty; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalLTCGImmblPrprty = value; }
		}

		/// <summary>
		/// No SelectedIndexChanged or similar handler is attached here, so changing the selection
		/// triggers nothing through this property.
		/// </summary>
		internal virtual ComboBox cboOptOutNewTaxRegimeMethod
		{
			get { return _cboOptOutNewTaxRegimeMethod; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboOptOutNewTaxRegimeMethod = value; }
		}

		internal virtual TextBox txtTotalHRA
		{
			get { return _txtTotalHRA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalHRA = value; }
		}

		internal virtual Label Label533
		{
			get { return _Label533; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label533 = value; }
		}

		internal virtual Label Label532
		{
			get { return _Label532; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label532 = value; }
		}

		internal virtual CheckBox ChkMaxMin
		{
			get { return _ChkMaxMin; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Only CheckedChanged is managed; the handler runs on every toggle in either
				// direction once a non-null box is assigned.
				EventHandler checkedChangedHandler = new EventHandler(ChkMaxMin_CheckedChanged);
				if (_ChkMaxMin != null)
				{
					_ChkMaxMin.CheckedChanged -= checkedChangedHandler;
				}
				_ChkMaxMin = value;
				if (_ChkMaxMin != null)
				{
					_ChkMaxMin.CheckedChanged += checkedChangedHandler;
				}
			}
		}

		internal virtual LinkLabel LinkRefBFLA
		{
			get { return _LinkRefBFLA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// LinkClicked is the only event handled, and it fires only when the user clicks
				// the link area, not the whole label.
				LinkLabelLinkClickedEventHandler linkClickedHandler = new LinkLabelLinkClickedEventHandler(LinkRefBFLA_LinkClicked);
				if (_LinkRefBFLA != null)
				{
					_LinkRefBFLA.LinkClicked -= linkClickedHandler;
				}
				_LinkRefBFLA = value;
				if (_LinkRefBFLA != null)
				{
					_LinkRefBFLA.LinkClicked += linkClickedHandler;
				}
			}
		}

		internal virtual PictureBox piclocknewregime
		{
			get { return _piclocknewregime; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Click on the picture is routed to piclocknewregime_Click using the same
				// detach-then-attach steps.
				EventHandler clickHandler = new EventHandler(piclocknewregime_Click);
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click -= clickHandler;
				}
				_piclocknewregime = value;
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click += clickHandler;
				}
			}
		}

		internal virtual LinkLabel LinkLabel1
		{
			get { return _LinkLabel1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler linkClickedHandler = new LinkLabelLinkClickedEventHandler(LinkLabel1_LinkClicked);
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked -= linkClickedHandler;
				}
				_LinkLabel1 = value;
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked += linkClickedHandler;
				}
			}
		}

		internal virtual Button btnRecal87A
		{
			get { return _btnRecal87A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same single-event pattern for the button's Click.
				EventHandler clickHandler = new EventHandler(btnRecal87A_Click);
				if (_btnRecal87A != null)
				{
					_btnRecal87A.Click -= clickHandler;
				}
				_btnRecal87A = value;
				if (_btnRecal87A != null)
				{
					_btnRecal87A.Click += clickHandler;
				}
			}
		}

		/// <summary>
		/// Unlike ChkMaxMin, this check box gets no handler, so toggling it raises nothing through
		/// this class.
		/// </summary>
		internal virtual CheckBox ChkManual
		{
			get { return _ChkManual; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ChkManual = value; }
		}

		/// <summary>
		/// Precondition: dtAssesseeInfo must hold at least one row with a File_No column, otherwise
		/// Rows[0] or the column lookup throws while the form is closing.
		/// </summary>
		private void frmITR3_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// A fresh clsReturnFile is created on every close, so no state from it survives
			// between closes.
			clsReturnFile objClsReturn = new clsReturnFile();
			objClsReturn.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}

		/// <summary>
		/// The else-if chain means only the first matching key runs; F1, F12 and all other keys
		/// fall through without effect, and e is passed on as the handlers' EventArgs.
		/// </summary>
		private void frmITR3_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Example: pressing F3 fails this test, matches the next branch and calls
			// PicSave_Click with the form as sender.
			if (e.KeyCode.Equals(Keys.F2))
			{
				// GetObjectValue returns a copy for boxed value types and the same reference
				// otherwise, so passing the form here is unchanged.
				PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F3))
			{
				PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F4))
			{
				PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F5))
			{
				PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F6))
			{
				PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F7))
			{
				picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F8))
			{
				PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F9))
			{
				PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F10))
			{
				PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode.Equals(Keys.F11))
			{
				PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
		}

		/// <summary>
		/// Handles the worker's DoWork: the handlers receive the worker as sender and
		/// DoWorkEventArgs as e, the same handler F5 calls directly.
		/// </summary>
		private void bwAck_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{
			PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
		}
	}
}
