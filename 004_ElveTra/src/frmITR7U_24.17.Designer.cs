using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		
		#region Event Handlers

		private void frmITR7_FormClosing(object sender, FormClosingEventArgs e)
		{
			clsReturnFile oRtn = new clsReturnFile();
			oRtn.ReadFile( dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}

		private void frmITR7_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				PicFillFrmComputation_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F3)
			{
				PicSave_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F4)
			{
				PicValidateData_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F5)
			{
				PicNonEReturnAckno_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F6)
			{
				PicGenerateJson_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F7)
			{
				picValidateJson_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F8)
			{
				PicPreview_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F9)
			{
				PicPrint_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F10)
			{
				PicImportJson_Click(sender, e);
			}
			else if (e.KeyCode == Keys.F11)
			{
				PicUploadReturn_Click(sender, e);
			}
			else if (e.KeyCode == Keys.Escape)
			{
				Microsoft.VisualBasic.CompilerServices.ProjectData.EndApp();
			}
		}

		private void ITRTab_Click(object sender, EventArgs e)
		{
			if (ITRTab.SelectedIndex == 29)
			{
				CheckJsonForValidation(0);
			}
			else
			{
				SetSpreadWidth(checked((short)ITRTab.SelectedIndex));
			}
		}
		
		#endregion
		
		#region Properties

		internal virtual ComboBox cboITRUpdatingInc {
			get { return _cboITRUpdatingInc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboITRUpdatingInc = value; }
		}

		internal virtual Label Label911 {
			get { return _Label911; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label911 = value; }
		}

		internal virtual ComboBox cboITRUfill139 {
			get { return _cboITRUfill139; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboITRUfill139 = value; }
		}

		internal virtual Label Label912 {
			get { return _Label912; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label912 = value; }
		}

		internal virtual Label Label913 {
			get { return _Label913; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label913 = value; }
		}

		internal virtual TextBox txtITRUAdhaarId {
			get { return _txtITRUAdhaarId; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtITRUAdhaarId = value; }
		}

		internal virtual Label Label914 {
			get { return _Label914; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label914 = value; }
		}

		internal virtual Label Label915 {
			get { return _Label915; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label915 = value; }
		}

		internal virtual TextBox txtITRUAdhaarNo {
			get { return _txtITRUAdhaarNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtITRUAdhaarNo = value; }
		}

		internal virtual MaskedTextBox mskITRUDate {
			get { return _mskITRUDate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUAck_TextChanged;
				if (_mskITRUDate != null) {
					_mskITRUDate.TextChanged -= eventHandler;
				}

				_mskITRUDate = value;
				if (_mskITRUDate != null) {
					_mskITRUDate.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtITRUAck {
			get { return _txtITRUAck; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUAck_TextChanged;
				if (_txtITRUAck != null) {
					_txtITRUAck.TextChanged -= eventHandler;
				}

				_txtITRUAck = value;
				if (_txtITRUAck != null) {
					_txtITRUAck.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label916 {
			get { return _Label916; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label916 = value; }
		}

		internal virtual Label Label917 {
			get { return _Label917; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label917 = value; }
		}

		internal virtual CheckBox chkPDF {
			get { return _chkPDF; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _chkPDF = value; }
		}

		internal virtual Label Label918 {
			get { return _Label918; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label918 = value; }
		}

		internal virtual Label Label919 {
			get { return _Label919; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label919 = value; }
		}

		internal virtual MaskedTextBox mskDate148 {
			get { return _mskDate148; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _mskDate148 = value; }
		}

		internal virtual TextBox txtDINNo {
			get { return _txtDINNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtDINNo_TextChanged;
				if (_txtDINNo != null) {
					_txtDINNo.TextChanged -= eventHandler;
				}

				_txtDINNo = value;
				if (_txtDINNo != null) {
					_txtDINNo.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label920 {
			get { return _Label920; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label920 = value; }
		}

		#endregion
		
		#region Fields

		private ComboBox _cboITRUpdatingInc;

		private Label _Label911;

		private ComboBox _cboITRUfill139;

		private Label _Label912;

		private Label _Label913;

		private TextBox _txtITRUAdhaarId;

		private Label _Label914;

		private Label _Label915;

		private TextBox _txtITRUAdhaarNo;

		private MaskedTextBox _mskITRUDate;

		private TextBox _txtITRUAck;

		private Label _Label916;

		private Label _Label917;

		private CheckBox _chkPDF;

		private Label _Label918;

		private Label _Label919;

		private MaskedTextBox _mskDate148;

		private TextBox _txtDINNo;

		private Label _Label920;
		#endregion
    }
}
