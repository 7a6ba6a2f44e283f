using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.ComboBox cboSevenProvo
		{
			get => _cboSevenProvo;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboSevenProvo_SelectedIndexChanged;
				ComboBox control = _cboSevenProvo;
				if (control != null)
				{
					control.SelectedIndexChanged -= obj;
				}
				_cboSevenProvo = value;
				control = _cboSevenProvo;
				if (control != null)
				{
					control.SelectedIndexChanged += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
		{
			get => _txtParentsSeniorCitizen;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				TextBox control = _txtParentsSeniorCitizen;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtParentsSeniorCitizen = value;
				control = _txtParentsSeniorCitizen;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtParents
		{
			get => _txtParents;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				TextBox control = _txtParents;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtParents = value;
				control = _txtParents;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
		{
			get => _txtSelfAndFamilySeniorCitizen;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				TextBox control = _txtSelfAndFamilySeniorCitizen;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtSelfAndFamilySeniorCitizen = value;
				control = _txtSelfAndFamilySeniorCitizen;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
		{
			get => _txtSelfAndFamily;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				TextBox control = _txtSelfAndFamily;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtSelfAndFamily = value;
				control = _txtSelfAndFamily;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
		{
			get => _cboParentsSeniorCitizenFlag;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
				ComboBox control = _cboParentsSeniorCitizenFlag;
				if (control != null)
				{
					control.SelectedIndexChanged -= obj;
				}
				_cboParentsSeniorCitizenFlag = value;
				control = _cboParentsSeniorCitizenFlag;
				if (control != null)
				{
					control.SelectedIndexChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
		{
			get => _cboSeniorCitizenFlag;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboSeniorCitizenFlag_SelectedIndexChanged;
				ComboBox control = _cboSeniorCitizenFlag;
				if (control != null)
				{
					control.SelectedIndexChanged -= obj;
				}
				_cboSeniorCitizenFlag = value;
				control = _cboSeniorCitizenFlag;
				if (control != null)
				{
					control.SelectedIndexChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
		{
			get => _txtEligibleAmountOfDedn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtEligibleAmountOfDedn_TextChanged;
				TextBox control = _txtEligibleAmountOfDedn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtEligibleAmountOfDedn = value;
				control = _txtEligibleAmountOfDedn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
		{
			get => _txtMedicalExpParentsSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox control = _txtMedicalExpParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtMedicalExpParentsSrCtzn = value;
				control = _txtMedicalExpParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
		{
			get => _txtPrevHlthChckUpParentsSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox control = _txtPrevHlthChckUpParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtPrevHlthChckUpParentsSrCtzn = value;
				control = _txtPrevHlthChckUpParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
		{
			get => _txtHlthInsPremParentsSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox control = _txtHlthInsPremParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtHlthInsPremParentsSrCtzn = value;
				control = _txtHlthInsPremParentsSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
		{
			get => _txtPrevHlthChckUpParents;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremParents_TextChanged;
				TextBox control = _txtPrevHlthChckUpParents;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtPrevHlthChckUpParents = value;
				control = _txtPrevHlthChckUpParents;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
		{
			get => _txtHlthInsPremParents;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremParents_TextChanged;
				TextBox control = _txtHlthInsPremParents;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtHlthInsPremParents = value;
				control = _txtHlthInsPremParents;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
		{
			get => _txtMedicalExpSlfFamSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox control = _txtMedicalExpSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtMedicalExpSlfFamSrCtzn = value;
				control = _txtMedicalExpSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
		{
			get => _txtPrevHlthChckUpSlfFamSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox control = _txtPrevHlthChckUpSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtPrevHlthChckUpSlfFamSrCtzn = value;
				control = _txtPrevHlthChckUpSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
		{
			get => _txtHlthInsPremSlfFamSrCtzn;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox control = _txtHlthInsPremSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtHlthInsPremSlfFamSrCtzn = value;
				control = _txtHlthInsPremSlfFamSrCtzn;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
		{
			get => _txtPrevHlthChckUpSlfFam;
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHealthInsPremSlfFam_TextChanged;
				TextBox control = _txtPrevHlthChckUpSlfFam;
				if (control != null)
				{
					control.TextChanged -= obj;
				}
				_txtPrevHlthChckUpSlfFam = value;
				control = _txtPrevHlthChckUpSlfFam;
				if (control != null)
				{
					control.TextChanged += obj;
				}
			}
		}

	}
}
