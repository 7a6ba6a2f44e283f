using System;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
			private System.Windows.Forms.TextBox _txtTotalCGSTCG;

			internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG {
				get { return _txtTotalCGSTCG; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj = txtTotalLTCG_TextChanged;
					if (_txtTotalCGSTCG != null) {
						_txtTotalCGSTCG.TextChanged -= obj;
					}
					_txtTotalCGSTCG = value;
					if (_txtTotalCGSTCG != null) {
						_txtTotalCGSTCG.TextChanged += obj;
					}
				}
			}
			private System.Windows.Forms.Label _Label127;

			internal virtual System.Windows.Forms.Label Label127 {
				get { return _Label127; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label127 = value;
				}
			}
			private System.Windows.Forms.Label _Label128;

			internal virtual System.Windows.Forms.Label Label128 {
				get { return _Label128; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label128 = value;
				}
			}
			private System.Windows.Forms.TextBox _txtTCSPaid;

			internal virtual System.Windows.Forms.TextBox txtTCSPaid {
				get { return _txtTCSPaid; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj = txtAdvTaxPaid_TextChanged;
					if (_txtTCSPaid != null) {
						_txtTCSPaid.TextChanged -= obj;
					}
					_txtTCSPaid = value;
					if (_txtTCSPaid != null) {
						_txtTCSPaid.TextChanged += obj;
					}
				}
			}
			private System.Windows.Forms.Label _Label162;

			internal virtual System.Windows.Forms.Label Label162 {
				get { return _Label162; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label162 = value;
				}
			}
			private System.Windows.Forms.TextBox _txTownedPropertyValue;

			internal virtual System.Windows.Forms.TextBox txTownedPropertyValue {
				get { return _txTownedPropertyValue; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_txTownedPropertyValue = value;
				}
			}
			private System.Windows.Forms.Label _Label171;

			internal virtual System.Windows.Forms.Label Label171 {
				get { return _Label171; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label171 = value;
				}
			}
			private System.Windows.Forms.TextBox _txtTotalTCS;

			internal virtual System.Windows.Forms.TextBox txtTotalTCS {
				get { return _txtTotalTCS; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj = txtTotalTCS_TextChanged;
					if (_txtTotalTCS != null) {
						_txtTotalTCS.TextChanged -= obj;
					}
					_txtTotalTCS = value;
					if (_txtTotalTCS != null) {
						_txtTotalTCS.TextChanged += obj;
					}
				}
			}
			private System.Windows.Forms.Label _Label172;

			internal virtual System.Windows.Forms.Label Label172 {
				get { return _Label172; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label172 = value;
				}
			}
			private System.Windows.Forms.Label _Label173;

			internal virtual System.Windows.Forms.Label Label173 {
				get { return _Label173; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label173 = value;
				}
			}
			private System.Windows.Forms.Label _Label176;

			internal virtual System.Windows.Forms.Label Label176 {
				get { return _Label176; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label176 = value;
				}
			}
			private System.Windows.Forms.TextBox _txtSITAXTotal;

			internal virtual System.Windows.Forms.TextBox txtSITAXTotal {
				get { return _txtSITAXTotal; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj = txtSITAXTotal_TextChanged;
					if (_txtSITAXTotal != null) {
						_txtSITAXTotal.TextChanged -= obj;
					}
					_txtSITAXTotal = value;
					if (_txtSITAXTotal != null) {
						_txtSITAXTotal.TextChanged += obj;
					}
				}
			}
			private FarPoint.Win.Spread.FpSpread _sprValidation;

			internal virtual FarPoint.Win.Spread.FpSpread sprValidation {
				get { return _sprValidation; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					FarPoint.Win.Spread.CellClickEventHandler obj = sprValidation_CellClick;
					if (_sprValidation != null) {
						_sprValidation.CellClick -= obj;
					}
					_sprValidation = value;
					if (_sprValidation != null) {
						_sprValidation.CellClick += obj;
					}
				}
			}
			private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

			internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1 {
				get { return _sprValidation_Sheet1; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_sprValidation_Sheet1 = value;
				}
			}


			private System.Windows.Forms.Label _Label199;

			internal virtual System.Windows.Forms.Label Label199 {
				get { return _Label199; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label199 = value;
				}
			}

				private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

				internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB {
					get { return _sprTDS26QB; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS26QB_Advance;
						FarPoint.Win.Spread.ChangeEventHandler obj1 = sprTDS26QB_Change;
						System.Windows.Forms.MouseEventHandler obj2 = sprTDS26QB_MouseDown;
						EventHandler obj3 = sprTDS26QB_Enter;
						EventHandler obj4 = sprTDS26QB_Leave;
						FarPoint.Win.Spread.EditorNotifyEventHandler obj5 = sprTDS26QB_EditChange;
						FarPoint.Win.Spread.EditorNotifyEventHandler obj6 = sprTDS26QB_ComboCloseUp;

						if (_sprTDS26QB != null) {
							_sprTDS26QB.Advance -= obj;
							_sprTDS26QB.Change -= obj1;
							((System.Windows.Forms.Control)_sprTDS26QB).MouseDown -= obj2;
							((System.Windows.Forms.Control)_sprTDS26QB).Enter -= obj3;
							((System.Windows.Forms.Control)_sprTDS26QB).Leave -= obj4;
							_sprTDS26QB.EditChange -= obj5;
							_sprTDS26QB.ComboCloseUp -= obj6;
						}
						_sprTDS26QB = value;
						if (_sprTDS26QB != null) {
							_sprTDS26QB.Advance += obj;
							_sprTDS26QB.Change += obj1;
							((System.Windows.Forms.Control)_sprTDS26QB).MouseDown += obj2;
							((System.Windows.Forms.Control)_sprTDS26QB).Enter += obj3;
							((System.Windows.Forms.Control)_sprTDS26QB).Leave += obj4;
							_sprTDS26QB.EditChange += obj5;
							_sprTDS26QB.ComboCloseUp += obj6;
						}
					}
				}
				private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

				internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1 {
					get { return _sprTDS26QB_Sheet1; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_sprTDS26QB_Sheet1 = value;
					}
				}
				private System.Windows.Forms.TextBox _txtSellerTDS;

				internal virtual System.Windows.Forms.TextBox txtSellerTDS {
					get { return _txtSellerTDS; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = txtTotalTDS16_TextChanged;
						if (_txtSellerTDS != null) {
							_txtSellerTDS.TextChanged -= obj;
						}
						_txtSellerTDS = value;
						if (_txtSellerTDS != null) {
							_txtSellerTDS.TextChanged += obj;
						}
					}
				}
				private System.Windows.Forms.Label _Label197;

				internal virtual System.Windows.Forms.Label Label197 {
					get { return _Label197; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_Label197 = value;
					}
				}
				private System.Windows.Forms.PictureBox _picValidateJson;

				internal virtual System.Windows.Forms.PictureBox picValidateJson {
					get { return _picValidateJson; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = picValidateXML_Click;
						EventHandler obj1 = picValidateXML_MouseEnter;
						if (_picValidateJson != null) {
							_picValidateJson.Click -= obj;
							_picValidateJson.MouseEnter -= obj1;
						}
						_picValidateJson = value;
						if (_picValidateJson != null) {
							_picValidateJson.Click += obj;
							_picValidateJson.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicPrint;

				internal virtual System.Windows.Forms.PictureBox PicPrint {
					get { return _PicPrint; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicPrint_Click;
						EventHandler obj1 = PicPrint_MouseEnter;
						if (_PicPrint != null) {
							_PicPrint.Click -= obj;
							_PicPrint.MouseEnter -= obj1;
						}
						_PicPrint = value;
						if (_PicPrint != null) {
							_PicPrint.Click += obj;
							_PicPrint.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicFillFrmComputation;

				internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation {
					get { return _PicFillFrmComputation; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicFillFrmComputation_Click;
						EventHandler obj1 = PicFillFrmComputation_MouseEnter;
						if (_PicFillFrmComputation != null) {
							_PicFillFrmComputation.Click -= obj;
							_PicFillFrmComputation.MouseEnter -= obj1;
						}
						_PicFillFrmComputation = value;
						if (_PicFillFrmComputation != null) {
							_PicFillFrmComputation.Click += obj;
							_PicFillFrmComputation.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicValidateData;

				internal virtual System.Windows.Forms.PictureBox PicValidateData {
					get { return _PicValidateData; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicValidateData_Click;
						EventHandler obj1 = PicValidateData_MouseEnter;
						if (_PicValidateData != null) {
							_PicValidateData.Click -= obj;
							_PicValidateData.MouseEnter -= obj1;
						}
						_PicValidateData = value;
						if (_PicValidateData != null) {
							_PicValidateData.Click += obj;
							_PicValidateData.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicUploadReturn;

				internal virtual System.Windows.Forms.PictureBox PicUploadReturn {
					get { return _PicUploadReturn; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicUploadReturn_Click;
						EventHandler obj1 = PicUploadReturn_MouseEnter;
						if (_PicUploadReturn != null) {
							_PicUploadReturn.Click -= obj;
							_PicUploadReturn.MouseEnter -= obj1;
						}
						_PicUploadReturn = value;
						if (_PicUploadReturn != null) {
							_PicUploadReturn.Click += obj;
							_PicUploadReturn.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicImportJson;

				internal virtual System.Windows.Forms.PictureBox PicImportJson {
					get { return _PicImportJson; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicImportXML_Click;
						EventHandler obj1 = PicImportXML_MouseEnter;
						if (_PicImportJson != null) {
							_PicImportJson.Click -= obj;
							_PicImportJson.MouseEnter -= obj1;
						}
						_PicImportJson = value;
						if (_PicImportJson != null) {
							_PicImportJson.Click += obj;
							_PicImportJson.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicGenerateJson;

				internal virtual System.Windows.Forms.PictureBox PicGenerateJson {
					get { return _PicGenerateJson; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicGenerateJson_Click;
						EventHandler obj1 = PicGenerateXML_MouseEnter;
						if (_PicGenerateJson != null) {
							_PicGenerateJson.Click -= obj;
							_PicGenerateJson.MouseEnter -= obj1;
						}
						_PicGenerateJson = value;
						if (_PicGenerateJson != null) {
							_PicGenerateJson.Click += obj;
							_PicGenerateJson.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicPreview;

				internal virtual System.Windows.Forms.PictureBox PicPreview {
					get { return _PicPreview; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicPreview_Click;
						EventHandler obj1 = PicPreview_MouseEnter;
						if (_PicPreview != null) {
							_PicPreview.Click -= obj;
							_PicPreview.MouseEnter -= obj1;
						}
						_PicPreview = value;
						if (_PicPreview != null) {
							_PicPreview.Click += obj;
							_PicPreview.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.PictureBox _PicSave;

				internal virtual System.Windows.Forms.PictureBox PicSave {
					get { return _PicSave; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						EventHandler obj = PicSave_Click;
						EventHandler obj1 = PicSave_MouseEnter;
						if (_PicSave != null) {
							_PicSave.Click -= obj;
							_PicSave.MouseEnter -= obj1;
						}
						_PicSave = value;
						if (_PicSave != null) {
							_PicSave.Click += obj;
							_PicSave.MouseEnter += obj1;
						}
					}
				}
				private System.Windows.Forms.TextBox _txtIntermediaryCity;

				internal virtual System.Windows.Forms.TextBox txtIntermediaryCity {
					get { return _txtIntermediaryCity; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_txtIntermediaryCity = value;
					}
				}
				private System.Windows.Forms.TextBox _txtIntemediaryName;

				internal virtual System.Windows.Forms.TextBox txtIntemediaryName {
					get { return _txtIntemediaryName; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_txtIntemediaryName = value;
					}
				}
				private System.Windows.Forms.CheckBox _chkERI;

				internal virtual System.Windows.Forms.CheckBox chkERI {
					get { return _chkERI; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_chkERI = value;
					}
				}
				private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

				internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate {
					get { return _mskNoticeDate; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_mskNoticeDate = value;
					}
				}
				private System.Windows.Forms.Label _Label204;

				internal virtual System.Windows.Forms.Label Label204 {
					get { return _Label204; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_Label204 = value;
					}
				}
				private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

				internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
					get { return _sprCGSetOffLOsses; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						FarPoint.Win.Spread.ChangeEventHandler obj = sprCGSetOffLOsses_Change;
						if (_sprCGSetOffLOsses != null) {
							_sprCGSetOffLOsses.Change -= obj;
						}
						_sprCGSetOffLOsses = value;
						if (_sprCGSetOffLOsses != null) {
							_sprCGSetOffLOsses.Change += obj;
						}
					}
				}
				private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

				internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 {
					get { return _sprCGSetOffLOsses_Sheet1; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_sprCGSetOffLOsses_Sheet1 = value;
					}
				}


			private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

			internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno {
				get { return _PicNonEReturnAckno; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj = PicNonEReturnAckno_MouseEnter;
					EventHandler obj1 = PicNonEReturnAckno_Click;
					if (_PicNonEReturnAckno != null) {
						_PicNonEReturnAckno.MouseEnter -= obj;
						_PicNonEReturnAckno.Click -= obj1;
					}
					_PicNonEReturnAckno = value;
					if (_PicNonEReturnAckno != null) {
						_PicNonEReturnAckno.MouseEnter += obj;
						_PicNonEReturnAckno.Click += obj1;
					}
				}
			}
			private System.Windows.Forms.TextBox _txtAadharNo;

			internal virtual System.Windows.Forms.TextBox txtAadharNo {
				get { return _txtAadharNo; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_txtAadharNo = value;
				}
			}

			private System.Windows.Forms.Label _Label206;

			internal virtual System.Windows.Forms.Label Label206 {
				get { return _Label206; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label206 = value;
				}
			}
			private System.Windows.Forms.Label _Label207;

			internal virtual System.Windows.Forms.Label Label207 {
				get { return _Label207; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label207 = value;
				}
			}
				private FarPoint.Win.Spread.FpSpread _sprSchBA;

				internal virtual FarPoint.Win.Spread.FpSpread sprSchBA {
					get { return _sprSchBA; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						System.Windows.Forms.MouseEventHandler obj = sprSchBA_MouseDown;
						FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprSchBA_Advance;
						if (_sprSchBA != null) {
							((System.Windows.Forms.Control)_sprSchBA).MouseDown -= obj;
							_sprSchBA.Advance -= obj1;
						}
						_sprSchBA = value;
						if (_sprSchBA != null) {
							((System.Windows.Forms.Control)_sprSchBA).MouseDown += obj;
							_sprSchBA.Advance += obj1;
						}
					}
				}
				private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

				internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1 {
					get { return _sprSchBA_Sheet1; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_sprSchBA_Sheet1 = value;
					}
				}

				private FarPoint.Win.Spread.FpSpread _sprOS2;

				internal virtual FarPoint.Win.Spread.FpSpread sprOS2 {
					get { return _sprOS2; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprOs2_ComboCloseUp;
						FarPoint.Win.Spread.ChangeEventHandler obj1 = spros2_Change;
						System.Windows.Forms.MouseEventHandler obj2 = sprOS2_MouseDown;
						EventHandler obj3 = sprOS2_Leave;
						EventHandler obj4 = sprOS2_Enter;
						FarPoint.Win.Spread.AdvanceEventHandler obj5 = sprOS2_Advance;

						if (_sprOS2 != null) {
							_sprOS2.ComboCloseUp -= obj;
							_sprOS2.Change -= obj1;
							((System.Windows.Forms.Control)_sprOS2).MouseDown -= obj2;
							((System.Windows.Forms.Control)_sprOS2).Leave -= obj3;
							((System.Windows.Forms.Control)_sprOS2).Enter -= obj4;
							_sprOS2.Advance -= obj5;
						}
						_sprOS2 = value;
						if (_sprOS2 != null) {
							_sprOS2.ComboCloseUp += obj;
							_sprOS2.Change += obj1;
							((System.Windows.Forms.Control)_sprOS2).MouseDown += obj2;
							((System.Windows.Forms.Control)_sprOS2).Leave += obj3;
							((System.Windows.Forms.Control)_sprOS2).Enter += obj4;
							_sprOS2.Advance += obj5;
						}
					}
				}
				private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

				internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1 {
					get { return _sprOS2_Sheet1; }
					[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
					set {
						_sprOS2_Sheet1 = value;
					}
				}


			private System.Windows.Forms.Label _Label209;

			internal virtual System.Windows.Forms.Label Label209 {
				get { return _Label209; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label209 = value;
				}
			}

			private System.Windows.Forms.Label _Label234;

			internal virtual System.Windows.Forms.Label Label234 {
				get { return _Label234; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					_Label234 = value;
				}
			}
			private System.Windows.Forms.TextBox _txtDTAA;

			internal virtual System.Windows.Forms.TextBox txtDTAA {
				get { return _txtDTAA; }
				[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
				set {
					EventHandler obj1 = txtWinningFromLotteries_TextChanged;
					EventHandler obj2 = txtOtherGrossIncome_TextChanged;
					EventHandler obj3 = txtDTAA_TextChanged;
					if (_txtDTAA != null) {
						_txtDTAA.TextChanged -= obj1;
						_txtDTAA.TextChanged -= obj2;
						_txtDTAA.TextChanged -= obj3;
					}
					_txtDTAA = value;
					if (_txtDTAA != null) {
						_txtDTAA.TextChanged += obj1;
						_txtDTAA.TextChanged += obj2;
						_txtDTAA.TextChanged += obj3;
					}
				}
			}

		private System.Windows.Forms.TextBox _txtNetAgriIncome;

		internal virtual System.Windows.Forms.TextBox txtNetAgriIncome {
			get { return _txtNetAgriIncome; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtNetAgriIncome_TextChanged;
				if (_txtNetAgriIncome != null) {
					_txtNetAgriIncome.TextChanged -= value1;
				}

				_txtNetAgriIncome = value;
				if (_txtNetAgriIncome != null) {
					_txtNetAgriIncome.TextChanged += value1;
				}
			}
		}

	}
}
