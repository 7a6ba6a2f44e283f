using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		internal virtual TextBox txtHlthInsPremParents
		{
			get { return _txtHlthInsPremParents; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParents_TextChanged;
				if (_txtHlthInsPremParents != null)
					_txtHlthInsPremParents.TextChanged -= handler;
				_txtHlthInsPremParents = value;
				if (_txtHlthInsPremParents != null)
					_txtHlthInsPremParents.TextChanged += handler;
			}
		}

		internal virtual TextBox txtMedicalExpSlfFamSrCtzn
		{
			get { return _txtMedicalExpSlfFamSrCtzn; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtMedicalExpSlfFamSrCtzn != null)
					_txtMedicalExpSlfFamSrCtzn.TextChanged -= handler;
				_txtMedicalExpSlfFamSrCtzn = value;
				if (_txtMedicalExpSlfFamSrCtzn != null)
					_txtMedicalExpSlfFamSrCtzn.TextChanged += handler;
			}
		}

		internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
		{
			get { return _txtPrevHlthChckUpSlfFamSrCtzn; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= handler;
				_txtPrevHlthChckUpSlfFamSrCtzn = value;
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += handler;
			}
		}

		internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
		{
			get { return _txtHlthInsPremSlfFamSrCtzn; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtHlthInsPremSlfFamSrCtzn != null)
					_txtHlthInsPremSlfFamSrCtzn.TextChanged -= handler;
				_txtHlthInsPremSlfFamSrCtzn = value;
				if (_txtHlthInsPremSlfFamSrCtzn != null)
					_txtHlthInsPremSlfFamSrCtzn.TextChanged += handler;
			}
		}

		internal virtual TextBox txtPrevHlthChckUpSlfFam
		{
			get { return _txtPrevHlthChckUpSlfFam; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				if (_txtPrevHlthChckUpSlfFam != null)
					_txtPrevHlthChckUpSlfFam.TextChanged -= handler;
				_txtPrevHlthChckUpSlfFam = value;
				if (_txtPrevHlthChckUpSlfFam != null)
					_txtPrevHlthChckUpSlfFam.TextChanged += handler;
			}
		}

		internal virtual TextBox txtHealthInsPremSlfFam
		{
			get { return _txtHealthInsPremSlfFam; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				if (_txtHealthInsPremSlfFam != null)
					_txtHealthInsPremSlfFam.TextChanged -= handler;
				_txtHealthInsPremSlfFam = value;
				if (_txtHealthInsPremSlfFam != null)
					_txtHealthInsPremSlfFam.TextChanged += handler;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
		{
			get { return _sprTPSAPaymentDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprTPSAPaymentDetails_EditChange;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprTPSAPaymentDetails_Advance;
				MouseEventHandler mouseDownHandler = sprTPSAPaymentDetails_MouseDown;
				if (_sprTPSAPaymentDetails != null)
				{
					_sprTPSAPaymentDetails.EditChange -= editChangeHandler;
					_sprTPSAPaymentDetails.Advance -= advanceHandler;
					((Control)_sprTPSAPaymentDetails).MouseDown -= mouseDownHandler;
				}
				_sprTPSAPaymentDetails = value;
				if (_sprTPSAPaymentDetails != null)
				{
					_sprTPSAPaymentDetails.EditChange += editChangeHandler;
					_sprTPSAPaymentDetails.Advance += advanceHandler;
					((Control)_sprTPSAPaymentDetails).MouseDown += mouseDownHandler;
				}
			}
		}
	}
}
