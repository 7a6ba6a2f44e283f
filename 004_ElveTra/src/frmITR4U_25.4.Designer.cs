using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR4U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
		{
			get { return _txtSelfAndFamilySeniorCitizen; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtSelfAndFamily_TextChanged;
				if (_txtSelfAndFamilySeniorCitizen != null)
				{
					_txtSelfAndFamilySeniorCitizen.TextChanged -= handler;
				}
				_txtSelfAndFamilySeniorCitizen = value;
				if (_txtSelfAndFamilySeniorCitizen != null)
				{
					_txtSelfAndFamilySeniorCitizen.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
		{
			get { return _txtSelfAndFamily; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtSelfAndFamily_TextChanged;
				if (_txtSelfAndFamily != null)
				{
					_txtSelfAndFamily.TextChanged -= handler;
				}
				_txtSelfAndFamily = value;
				if (_txtSelfAndFamily != null)
				{
					_txtSelfAndFamily.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
		{
			get { return _cboParentsSeniorCitizenFlag; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
				if (_cboParentsSeniorCitizenFlag != null)
				{
					_cboParentsSeniorCitizenFlag.SelectedIndexChanged -= handler;
				}
				_cboParentsSeniorCitizenFlag = value;
				if (_cboParentsSeniorCitizenFlag != null)
				{
					_cboParentsSeniorCitizenFlag.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
		{
			get { return _cboSeniorCitizenFlag; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = cboSeniorCitizenFlag_SelectedIndexChanged;
				if (_cboSeniorCitizenFlag != null)
				{
					_cboSeniorCitizenFlag.SelectedIndexChanged -= handler;
				}
				_cboSeniorCitizenFlag = value;
				if (_cboSeniorCitizenFlag != null)
				{
					_cboSeniorCitizenFlag.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
		{
			get { return _txtEligibleAmountOfDedn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtEligibleAmountOfDedn = value; }
		}

		internal virtual System.Windows.Forms.Label Label7
		{
			get { return _Label7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label7 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
		{
			get { return _txtMedicalExpParentsSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				if (_txtMedicalExpParentsSrCtzn != null)
				{
					_txtMedicalExpParentsSrCtzn.TextChanged -= handler;
				}
				_txtMedicalExpParentsSrCtzn = value;
				if (_txtMedicalExpParentsSrCtzn != null)
				{
					_txtMedicalExpParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
		{
			get { return _txtPrevHlthChckUpParentsSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				if (_txtPrevHlthChckUpParentsSrCtzn != null)
				{
					_txtPrevHlthChckUpParentsSrCtzn.TextChanged -= handler;
				}
				_txtPrevHlthChckUpParentsSrCtzn = value;
				if (_txtPrevHlthChckUpParentsSrCtzn != null)
				{
					_txtPrevHlthChckUpParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
		{
			get { return _txtHlthInsPremParentsSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				if (_txtHlthInsPremParentsSrCtzn != null)
				{
					_txtHlthInsPremParentsSrCtzn.TextChanged -= handler;
				}
				_txtHlthInsPremParentsSrCtzn = value;
				if (_txtHlthInsPremParentsSrCtzn != null)
				{
					_txtHlthInsPremParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
		{
			get { return _txtPrevHlthChckUpParents; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremParents_TextChanged;
				if (_txtPrevHlthChckUpParents != null)
				{
					_txtPrevHlthChckUpParents.TextChanged -= handler;
				}
				_txtPrevHlthChckUpParents = value;
				if (_txtPrevHlthChckUpParents != null)
				{
					_txtPrevHlthChckUpParents.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
		{
			get { return _txtHlthInsPremParents; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremParents_TextChanged;
				if (_txtHlthInsPremParents != null)
				{
					_txtHlthInsPremParents.TextChanged -= handler;
				}
				_txtHlthInsPremParents = value;
				if (_txtHlthInsPremParents != null)
				{
					_txtHlthInsPremParents.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
		{
			get { return _txtMedicalExpSlfFamSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtMedicalExpSlfFamSrCtzn != null)
				{
					_txtMedicalExpSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtMedicalExpSlfFamSrCtzn = value;
				if (_txtMedicalExpSlfFamSrCtzn != null)
				{
					_txtMedicalExpSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
		{
			get { return _txtPrevHlthChckUpSlfFamSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtPrevHlthChckUpSlfFamSrCtzn = value;
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
		{
			get { return _txtHlthInsPremSlfFamSrCtzn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				if (_txtHlthInsPremSlfFamSrCtzn != null)
				{
					_txtHlthInsPremSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtHlthInsPremSlfFamSrCtzn = value;
				if (_txtHlthInsPremSlfFamSrCtzn != null)
				{
					_txtHlthInsPremSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
		{
			get { return _txtPrevHlthChckUpSlfFam; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				if (_txtPrevHlthChckUpSlfFam != null)
				{
					_txtPrevHlthChckUpSlfFam.TextChanged -= handler;
				}
				_txtPrevHlthChckUpSlfFam = value;
				if (_txtPrevHlthChckUpSlfFam != null)
				{
					_txtPrevHlthChckUpSlfFam.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
		{
			get { return _txtHealthInsPremSlfFam; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				if (_txtHealthInsPremSlfFam != null)
				{
					_txtHealthInsPremSlfFam.TextChanged -= handler;
				}
				_txtHealthInsPremSlfFam = value;
				if (_txtHealthInsPremSlfFam != null)
				{
					_txtHealthInsPremSlfFam.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label34
		{
			get { return _Label34; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label34 = value; }
		}

		internal virtual System.Windows.Forms.Label Label86
		{
			get { return _Label86; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label86 = value; }
		}

		internal virtual System.Windows.Forms.Label Label95
		{
			get { return _Label95; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label95 = value; }
		}

		internal virtual System.Windows.Forms.Label Label119
		{
			get { return _Label119; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label119 = value; }
		}

		internal virtual System.Windows.Forms.Label Label97
		{
			get { return _Label97; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label97 = value; }
		}

		internal virtual System.Windows.Forms.Label Label107
		{
			get { return _Label107; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label107 = value; }
		}

		internal virtual System.Windows.Forms.Label Label110
		{
			get { return _Label110; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label110 = value; }
		}

		internal virtual System.Windows.Forms.Label Label124
		{
			get { return _Label124; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label124 = value; }
		}

		internal virtual System.Windows.Forms.Label Label158
		{
			get { return _Label158; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label158 = value; }
		}

		internal virtual System.Windows.Forms.Label Label159
		{
			get { return _Label159; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label159 = value; }
		}

		internal virtual System.Windows.Forms.Label Label160
		{
			get { return _Label160; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label160 = value; }
		}

		internal virtual System.Windows.Forms.Label Label167
		{
			get { return _Label167; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label167 = value; }
		}

		internal virtual System.Windows.Forms.Label Label168
		{
			get { return _Label168; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label168 = value; }
		}

		internal virtual System.Windows.Forms.Label Label169
		{
			get { return _Label169; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label169 = value; }
		}

		internal virtual System.Windows.Forms.Label Label170
		{
			get { return _Label170; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label170 = value; }
		}

		internal virtual System.Windows.Forms.Label Label171
		{
			get { return _Label171; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label171 = value; }
		}

		internal virtual System.Windows.Forms.Label Label172
		{
			get { return _Label172; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label172 = value; }
		}

		internal virtual System.Windows.Forms.TabPage TabPage4
		{
			get { return _TabPage4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage4 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtReprAadhar
		{
			get { return _txtReprAadhar; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtReprAadhar = value; }
		}

		internal virtual System.Windows.Forms.Label Label175
		{
			get { return _Label175; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label175 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeductionUs16
		{
			get { return _txtDeductionUs16; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtDeductionUs16 = value; }
		}

		internal virtual System.Windows.Forms.Label Label176
		{
			get { return _Label176; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label176 = value; }
		}

		internal virtual System.Windows.Forms.Label Label177
		{
			get { return _Label177; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label177 = value; }
		}

		internal virtual System.Windows.Forms.Label Label178
		{
			get { return _Label178; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label178 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtEmailAddressSec
		{
			get { return _txtEmailAddressSec; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtEmailAddressSec = value; }
		}

		internal virtual System.Windows.Forms.Label Label315
		{
			get { return _Label315; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label315 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get { return _sprOSAccruDtls; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprOSAccruDtls = value; }
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
		{
			get { return _sprOSAccruDtls_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprOSAccruDtls_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
		{
			get { return _sprclauseiv7provisio139iType; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprclauseiv7provisio139iType = value; }
		}

		internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
		{
			get { return _sprclauseiv7provisio139iType_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprclauseiv7provisio139iType_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i
		{
			get { return _cboclauseiv7provisio139i; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboclauseiv7provisio139i = value; }
		}

		internal virtual System.Windows.Forms.Label Label179
		{
			get { return _Label179; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label179 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSalOthNotified89A
		{
			get { return _txtSalOthNotified89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtSal_TextChanged;
				if (_txtSalOthNotified89A != null)
				{
					_txtSalOthNotified89A.TextChanged -= handler;
				}
				_txtSalOthNotified89A = value;
				if (_txtSalOthNotified89A != null)
				{
					_txtSalOthNotified89A.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label180
		{
			get { return _Label180; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label180 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSal89A
		{
			get { return _sprSal89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSal89A_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprSal89A_Change;
				if (_sprSal89A != null)
				{
					_sprSal89A.Advance -= advanceHandler;
					_sprSal89A.Change -= changeHandler;
				}
				_sprSal89A = value;
				if (_sprSal89A != null)
				{
					_sprSal89A.Advance += advanceHandler;
					_sprSal89A.Change += changeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1
		{
			get { return _sprSal89A_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprSal89A_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSalNotified89A
		{
			get { return _txtSalNotified89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtSal_TextChanged;
				if (_txtSalNotified89A != null)
				{
					_txtSalNotified89A.TextChanged -= handler;
				}
				_txtSalNotified89A = value;
				if (_txtSalNotified89A != null)
				{
					_txtSalNotified89A.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label181
		{
			get { return _Label181; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label181 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
		{
			get { return _txtIncreliefus89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtSal_TextChanged;
				if (_txtIncreliefus89A != null)
				{
					_txtIncreliefus89A.TextChanged -= handler;
				}
				_txtIncreliefus89A = value;
				if (_txtIncreliefus89A != null)
				{
					_txtIncreliefus89A.TextChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label182
		{
			get { return _Label182; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label182 = value; }
		}
	}
}
