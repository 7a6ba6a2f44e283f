using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
		{
			get { return _txtTotalCGSTCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtTotalLTCG_TextChanged;
				if (_txtTotalCGSTCG != null)
					_txtTotalCGSTCG.TextChanged -= textChangedHandler;
				_txtTotalCGSTCG = value;
				if (_txtTotalCGSTCG != null)
					_txtTotalCGSTCG.TextChanged += textChangedHandler;
			}
		}

		internal virtual System.Windows.Forms.Label Label127
		{
			get { return _Label127; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label127 = value; }
		}

		internal virtual System.Windows.Forms.Label Label128
		{
			get { return _Label128; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label128 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTCSPaid
		{
			get { return _txtTCSPaid; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtAdvTaxPaid_TextChanged;
				if (_txtTCSPaid != null)
					_txtTCSPaid.TextChanged -= textChangedHandler;
				_txtTCSPaid = value;
				if (_txtTCSPaid != null)
					_txtTCSPaid.TextChanged += textChangedHandler;
			}
		}

		internal virtual System.Windows.Forms.Label Label162
		{
			get { return _Label162; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label162 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txTownedPropertyValue
		{
			get { return _txTownedPropertyValue; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txTownedPropertyValue = value; }
		}

		internal virtual System.Windows.Forms.Label Label171
		{
			get { return _Label171; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label171 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTotalTCS
		{
			get { return _txtTotalTCS; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtTotalTCS_TextChanged;
				if (_txtTotalTCS != null)
					_txtTotalTCS.TextChanged -= textChangedHandler;
				_txtTotalTCS = value;
				if (_txtTotalTCS != null)
					_txtTotalTCS.TextChanged += textChangedHandler;
			}
		}

		internal virtual System.Windows.Forms.Label Label172
		{
			get { return _Label172; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label172 = value; }
		}

		internal virtual System.Windows.Forms.Label Label173
		{
			get { return _Label173; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label173 = value; }
		}

		internal virtual System.Windows.Forms.Label Label176
		{
			get { return _Label176; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label176 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSITAXTotal
		{
			get { return _txtSITAXTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtSITAXTotal_TextChanged;
				if (_txtSITAXTotal != null)
					_txtSITAXTotal.TextChanged -= textChangedHandler;
				_txtSITAXTotal = value;
				if (_txtSITAXTotal != null)
					_txtSITAXTotal.TextChanged += textChangedHandler;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get { return _sprValidation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = sprValidation_CellClick;
				if (_sprValidation != null)
					_sprValidation.CellClick -= cellClickHandler;
				_sprValidation = value;
				if (_sprValidation != null)
					_sprValidation.CellClick += cellClickHandler;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get { return _sprValidation_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprValidation_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label199
		{
			get { return _Label199; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label199 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
		{
			get { return _sprTDS26QB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprTDS26QB_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprTDS26QB_Change;
				System.Windows.Forms.MouseEventHandler mouseDownHandler = sprTDS26QB_MouseDown;
				System.EventHandler enterHandler = sprTDS26QB_Enter;
				System.EventHandler leaveHandler = sprTDS26QB_Leave;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprTDS26QB_EditChange;
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprTDS26QB_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread spread = _sprTDS26QB;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
					((System.Windows.Forms.Control)spread).Enter -= enterHandler;
					((System.Windows.Forms.Control)spread).Leave -= leaveHandler;
					spread.EditChange -= editChangeHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
				}
				_sprTDS26QB = value;
				spread = _sprTDS26QB;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
					((System.Windows.Forms.Control)spread).Enter += enterHandler;
					((System.Windows.Forms.Control)spread).Leave += leaveHandler;
					spread.EditChange += editChangeHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
		{
			get { return _sprTDS26QB_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprTDS26QB_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSellerTDS
		{
			get { return _txtSellerTDS; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtTotalTDS16_TextChanged;
				if (_txtSellerTDS != null)
					_txtSellerTDS.TextChanged -= textChangedHandler;
				_txtSellerTDS = value;
				if (_txtSellerTDS != null)
					_txtSellerTDS.TextChanged += textChangedHandler;
			}
		}

		internal virtual System.Windows.Forms.Label Label197
		{
			get { return _Label197; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label197 = value; }
		}

		internal virtual System.Windows.Forms.PictureBox picValidateJson
		{
			get { return _picValidateJson; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = picValidateXML_Click;
				System.EventHandler mouseEnterHandler = picValidateXML_MouseEnter;
				if (_picValidateJson != null)
				{
					_picValidateJson.Click -= clickHandler;
					_picValidateJson.MouseEnter -= mouseEnterHandler;
				}
				_picValidateJson = value;
				if (_picValidateJson != null)
				{
					_picValidateJson.Click += clickHandler;
					_picValidateJson.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicPrint
		{
			get { return _PicPrint; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicPrint_Click;
				System.EventHandler mouseEnterHandler = PicPrint_MouseEnter;
				if (_PicPrint != null)
				{
					_PicPrint.Click -= clickHandler;
					_PicPrint.MouseEnter -= mouseEnterHandler;
				}
				_PicPrint = value;
				if (_PicPrint != null)
				{
					_PicPrint.Click += clickHandler;
					_PicPrint.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
		{
			get { return _PicFillFrmComputation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicFillFrmComputation_Click;
				System.EventHandler mouseEnterHandler = PicFillFrmComputation_MouseEnter;
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click -= clickHandler;
					_PicFillFrmComputation.MouseEnter -= mouseEnterHandler;
				}
				_PicFillFrmComputation = value;
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click += clickHandler;
					_PicFillFrmComputation.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicValidateData
		{
			get { return _PicValidateData; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicValidateData_Click;
				System.EventHandler mouseEnterHandler = PicValidateData_MouseEnter;
				if (_PicValidateData != null)
				{
					_PicValidateData.Click -= clickHandler;
					_PicValidateData.MouseEnter -= mouseEnterHandler;
				}
				_PicValidateData = value;
				if (_PicValidateData != null)
				{
					_PicValidateData.Click += clickHandler;
					_PicValidateData.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicUploadReturn
		{
			get { return _PicUploadReturn; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicUploadReturn_Click;
				System.EventHandler mouseEnterHandler = PicUploadReturn_MouseEnter;
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click -= clickHandler;
					_PicUploadReturn.MouseEnter -= mouseEnterHandler;
				}
				_PicUploadReturn = value;
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click += clickHandler;
					_PicUploadReturn.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicImportJson
		{
			get { return _PicImportJson; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicImportXML_Click;
				System.EventHandler mouseEnterHandler = PicImportXML_MouseEnter;
				if (_PicImportJson != null)
				{
					_PicImportJson.Click -= clickHandler;
					_PicImportJson.MouseEnter -= mouseEnterHandler;
				}
				_PicImportJson = value;
				if (_PicImportJson != null)
				{
					_PicImportJson.Click += clickHandler;
					_PicImportJson.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicGenerateJson
		{
			get { return _PicGenerateJson; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicGenerateJson_Click;
				System.EventHandler mouseEnterHandler = PicGenerateXML_MouseEnter;
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click -= clickHandler;
					_PicGenerateJson.MouseEnter -= mouseEnterHandler;
				}
				_PicGenerateJson = value;
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click += clickHandler;
					_PicGenerateJson.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicPreview
		{
			get { return _PicPreview; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicPreview_Click;
				System.EventHandler mouseEnterHandler = PicPreview_MouseEnter;
				if (_PicPreview != null)
				{
					_PicPreview.Click -= clickHandler;
					_PicPreview.MouseEnter -= mouseEnterHandler;
				}
				_PicPreview = value;
				if (_PicPreview != null)
				{
					_PicPreview.Click += clickHandler;
					_PicPreview.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicSave
		{
			get { return _PicSave; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = PicSave_Click;
				System.EventHandler mouseEnterHandler = PicSave_MouseEnter;
				if (_PicSave != null)
				{
					_PicSave.Click -= clickHandler;
					_PicSave.MouseEnter -= mouseEnterHandler;
				}
				_PicSave = value;
				if (_PicSave != null)
				{
					_PicSave.Click += clickHandler;
					_PicSave.MouseEnter += mouseEnterHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
		{
			get { return _txtIntermediaryCity; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtIntermediaryCity = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIntemediaryName
		{
			get { return _txtIntemediaryName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtIntemediaryName = value; }
		}

		internal virtual System.Windows.Forms.CheckBox chkERI
		{
			get { return _chkERI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _chkERI = value; }
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
		{
			get { return _mskNoticeDate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _mskNoticeDate = value; }
		}

		internal virtual System.Windows.Forms.Label Label204
		{
			get { return _Label204; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label204 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
		{
			get { return _sprCGSetOffLOsses; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGSetOffLOsses_Change;
				if (_sprCGSetOffLOsses != null)
					_sprCGSetOffLOsses.Change -= changeHandler;
				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null)
					_sprCGSetOffLOsses.Change += changeHandler;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
		{
			get { return _sprCGSetOffLOsses_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprCGSetOffLOsses_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
		{
			get { return _PicNonEReturnAckno; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler mouseEnterHandler = PicNonEReturnAckno_MouseEnter;
				System.EventHandler clickHandler = PicNonEReturnAckno_Click;
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.MouseEnter -= mouseEnterHandler;
					_PicNonEReturnAckno.Click -= clickHandler;
				}
				_PicNonEReturnAckno = value;
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.MouseEnter += mouseEnterHandler;
					_PicNonEReturnAckno.Click += clickHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAadharNo
		{
			get { return _txtAadharNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtAadharNo = value; }
		}

		internal virtual System.Windows.Forms.Label Label206
		{
			get { return _Label206; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label206 = value; }
		}

		internal virtual System.Windows.Forms.Label Label207
		{
			get { return _Label207; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label207 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
		{
			get { return _sprSchBA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler mouseDownHandler = sprSchBA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSchBA_Advance;
				FarPoint.Win.Spread.FpSpread spread = _sprSchBA;
				if (spread != null)
				{
					((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
					spread.Advance -= advanceHandler;
				}
				_sprSchBA = value;
				spread = _sprSchBA;
				if (spread != null)
				{
					((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
					spread.Advance += advanceHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
		{
			get { return _sprSchBA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprSchBA_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOS2
		{
			get { return _sprOS2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprOs2_ComboCloseUp;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spros2_Change;
				System.Windows.Forms.MouseEventHandler mouseDownHandler = sprOS2_MouseDown;
				System.EventHandler leaveHandler = sprOS2_Leave;
				System.EventHandler enterHandler = sprOS2_Enter;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprOS2_Advance;
				FarPoint.Win.Spread.FpSpread spread = _sprOS2;
				if (spread != null)
				{
					spread.ComboCloseUp -= comboCloseUpHandler;
					spread.Change -= changeHandler;
					((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
					((System.Windows.Forms.Control)spread).Leave -= leaveHandler;
					((System.Windows.Forms.Control)spread).Enter -= enterHandler;
					spread.Advance -= advanceHandler;
				}
				_sprOS2 = value;
				spread = _sprOS2;
				if (spread != null)
				{
					spread.ComboCloseUp += comboCloseUpHandler;
					spread.Change += changeHandler;
					((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
					((System.Windows.Forms.Control)spread).Leave += leaveHandler;
					((System.Windows.Forms.Control)spread).Enter += enterHandler;
					spread.Advance += advanceHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get { return _sprOS2_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOS2_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label209
		{
			get { return _Label209; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label209 = value; }
		}

		internal virtual System.Windows.Forms.Label Label234
		{
			get { return _Label234; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label234 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDTAA
		{
			get { return _txtDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler lotteriesHandler = txtWinningFromLotteries_TextChanged;
				System.EventHandler otherGrossIncomeHandler = txtOtherGrossIncome_TextChanged;
				System.EventHandler dtaaHandler = txtDTAA_TextChanged;
				if (_txtDTAA != null)
				{
					_txtDTAA.TextChanged -= lotteriesHandler;
					_txtDTAA.TextChanged -= otherGrossIncomeHandler;
					_txtDTAA.TextChanged -= dtaaHandler;
				}
				_txtDTAA = value;
				if (_txtDTAA != null)
				{
					_txtDTAA.TextChanged += lotteriesHandler;
					_txtDTAA.TextChanged += otherGrossIncomeHandler;
					_txtDTAA.TextChanged += dtaaHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
		{
			get { return _txtNetAgriIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = txtNetAgriIncome_TextChanged;
				if (_txtNetAgriIncome != null)
					_txtNetAgriIncome.TextChanged -= textChangedHandler;
				_txtNetAgriIncome = value;
				if (_txtNetAgriIncome != null)
					_txtNetAgriIncome.TextChanged += textChangedHandler;
			}
		}
	}
}
