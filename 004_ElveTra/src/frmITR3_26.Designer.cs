using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Net.NetworkInformation;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using OpenQA.Selenium;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium.Chrome;
namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{

		#region "Designer generated code"

		internal virtual System.Windows.Forms.Panel Panel1 {
			get { return _Panel1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Panel1 = value; }
		}

		internal virtual System.Windows.Forms.Panel Panel2 {
			get { return _Panel2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Panel2 = value; }
		}

		internal virtual System.Windows.Forms.Label lblFillFrom {
			get { return _lblFillFrom; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblFillFrom = value; }
		}

		internal virtual System.Windows.Forms.PictureBox PicPrint {
			get { return _PicPrint; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicPrint_Click= PicPrint_Click;
				EventHandler __PicPrint_MouseEnter= PicPrint_MouseEnter;
				if (_PicPrint != null)
				{
					_PicPrint.Click -= __PicPrint_Click;
					_PicPrint.MouseEnter -= __PicPrint_MouseEnter;
				}
				_PicPrint = value;
				if (_PicPrint != null)
				{
					_PicPrint.Click += __PicPrint_Click;
					_PicPrint.MouseEnter += __PicPrint_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation {
			get { return _PicFillFrmComputation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicFillFrmComputation_Click= PicFillFrmComputation_Click;
				EventHandler __PicFillFrmComputation_MouseEnter= PicFillFrmComputation_MouseEnter;
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click -= __PicFillFrmComputation_Click;
					_PicFillFrmComputation.MouseEnter -= __PicFillFrmComputation_MouseEnter;
				}
				_PicFillFrmComputation = value;
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click += __PicFillFrmComputation_Click;
					_PicFillFrmComputation.MouseEnter += __PicFillFrmComputation_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno {
			get { return _PicNonEReturnAckno; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicNonEReturnAckno_Click= PicNonEReturnAckno_Click;
				EventHandler __PicNonEReturnAckno_MouseHover= PicNonEReturnAckno_MouseHover;
				EventHandler __PicNonEReturnAckno_MouseEnter= PicNonEReturnAckno_MouseEnter;
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.Click -= __PicNonEReturnAckno_Click;
					_PicNonEReturnAckno.MouseHover -= __PicNonEReturnAckno_MouseHover;
					_PicNonEReturnAckno.MouseEnter -= __PicNonEReturnAckno_MouseEnter;
				}
				_PicNonEReturnAckno = value;
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.Click += __PicNonEReturnAckno_Click;
					_PicNonEReturnAckno.MouseHover += __PicNonEReturnAckno_MouseHover;
					_PicNonEReturnAckno.MouseEnter += __PicNonEReturnAckno_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicValidateData {
			get { return _PicValidateData; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicValidateData_Click= PicValidateData_Click;
				EventHandler __PicValidateData_MouseEnter= PicValidateData_MouseEnter;
				if (_PicValidateData != null)
				{
					_PicValidateData.Click -= __PicValidateData_Click;
					_PicValidateData.MouseEnter -= __PicValidateData_MouseEnter;
				}
				_PicValidateData = value;
				if (_PicValidateData != null)
				{
					_PicValidateData.Click += __PicValidateData_Click;
					_PicValidateData.MouseEnter += __PicValidateData_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicUploadReturn {
			get { return _PicUploadReturn; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicUploadReturn_Click= PicUploadReturn_Click;
				EventHandler __PicUploadReturn_MouseEnter= PicUploadReturn_MouseEnter;
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click -= __PicUploadReturn_Click;
					_PicUploadReturn.MouseEnter -= __PicUploadReturn_MouseEnter;
				}
				_PicUploadReturn = value;
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click += __PicUploadReturn_Click;
					_PicUploadReturn.MouseEnter += __PicUploadReturn_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicImportJson {
			get { return _PicImportJson; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicImportJson_Click= PicImportXML_Click;
				EventHandler __PicImportJson_MouseEnter= PicImportXML_MouseEnter;
				if (_PicImportJson != null)
				{
					_PicImportJson.Click -= __PicImportJson_Click;
					_PicImportJson.MouseEnter -= __PicImportJson_MouseEnter;
				}
				_PicImportJson = value;
				if (_PicImportJson != null)
				{
					_PicImportJson.Click += __PicImportJson_Click;
					_PicImportJson.MouseEnter += __PicImportJson_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicGenerateXML {
			get { return _PicGenerateXML; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicGenerateXML_Click= PicGenerateXML_Click;
				EventHandler __PicGenerateXML_MouseEnter= PicGenerateXML_MouseEnter;
				if (_PicGenerateXML != null)
				{
					_PicGenerateXML.Click -= __PicGenerateXML_Click;
					_PicGenerateXML.MouseEnter -= __PicGenerateXML_MouseEnter;
				}
				_PicGenerateXML = value;
				if (_PicGenerateXML != null)
				{
					_PicGenerateXML.Click += __PicGenerateXML_Click;
					_PicGenerateXML.MouseEnter += __PicGenerateXML_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicPreview {
			get { return _PicPreview; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicPreview_Click= PicPreview_Click;
				EventHandler __PicPreview_MouseEnter= PicPreview_MouseEnter;
				if (_PicPreview != null)
				{
					_PicPreview.Click -= __PicPreview_Click;
					_PicPreview.MouseEnter -= __PicPreview_MouseEnter;
				}
				_PicPreview = value;
				if (_PicPreview != null)
				{
					_PicPreview.Click += __PicPreview_Click;
					_PicPreview.MouseEnter += __PicPreview_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicSave {
			get { return _PicSave; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __PicSave_Click= PicSave_Click;
				EventHandler __PicSave_MouseEnter= PicSave_MouseEnter;
				if (_PicSave != null)
				{
					_PicSave.Click -= __PicSave_Click;
					_PicSave.MouseEnter -= __PicSave_MouseEnter;
				}
				_PicSave = value;
				if (_PicSave != null)
				{
					_PicSave.Click += __PicSave_Click;
					_PicSave.MouseEnter += __PicSave_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnNext {
			get { return _btnNext; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __btnNext_Click= btnNext_Click;
				if (_btnNext != null)
				{
					_btnNext.Click -= __btnNext_Click;
				}
				_btnNext = value;
				if (_btnNext != null)
				{
					_btnNext.Click += __btnNext_Click;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnPrev {
			get { return _btnPrev; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __btnPrev_Click= btnPrev_Click;
				if (_btnPrev != null)
				{
					_btnPrev.Click -= __btnPrev_Click;
				}
				_btnPrev = value;
				if (_btnPrev != null)
				{
					_btnPrev.Click += __btnPrev_Click;
				}
			}
		}

		internal virtual System.Windows.Forms.TabControl TabControl1 {
			get { return _TabControl1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __TabControl1_Click= TabControl1_Click;
				DrawItemEventHandler __TabControl1_DrawItem= TabControl1_DrawItem;
				if (_TabControl1 != null)
				{
					_TabControl1.Click -= __TabControl1_Click;
					_TabControl1.DrawItem -= __TabControl1_DrawItem;
				}
				_TabControl1 = value;
				if (_TabControl1 != null)
				{
					_TabControl1.Click += __TabControl1_Click;
					_TabControl1.DrawItem += __TabControl1_DrawItem;
				}
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage2 {
			get { return _TabPage2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage2 = value; }
		}

		internal virtual System.Windows.Forms.Label Label142 {
			get { return _Label142; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label142 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTotal {
			get { return _txtTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtTotal_TextChanged= txtTotal_TextChanged;
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged -= __txtTotal_TextChanged;
				}
				_txtTotal = value;
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged += __txtTotal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear {
			get { return _txtLossesOfCrYear; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtLossesOfCrYear = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAggregateIncome {
			get { return _txtAggregateIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtAggregateIncome = value; }
		}

		internal virtual System.Windows.Forms.Label Label34 {
			get { return _Label34; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label34 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSTCGAppRate {
			get { return _txtSTCGAppRate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtSTCGAppRate_TextChanged= txtSTCGAppRate_TextChanged;
				if (_txtSTCGAppRate != null)
				{
					_txtSTCGAppRate.TextChanged -= __txtSTCGAppRate_TextChanged;
				}
				_txtSTCGAppRate = value;
				if (_txtSTCGAppRate != null)
				{
					_txtSTCGAppRate.TextChanged += __txtSTCGAppRate_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label222 {
			get { return _Label222; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label222 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSalIncome {
			get { return _txtSalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtSalIncome_TextChanged= txtSalIncome_TextChanged;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged -= __txtSalIncome_TextChanged;
				}
				_txtSalIncome = value;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged += __txtSalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label35 {
			get { return _Label35; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label35 = value; }
		}

		internal virtual System.Windows.Forms.Label Label36 {
			get { return _Label36; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label36 = value; }
		}

		internal virtual System.Windows.Forms.Label Label44 {
			get { return _Label44; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label44 = value; }
		}

		internal virtual System.Windows.Forms.Label Label46 {
			get { return _Label46; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label46 = value; }
		}

		internal virtual System.Windows.Forms.Label Label47 {
			get { return _Label47; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label47 = value; }
		}

		internal virtual System.Windows.Forms.Label Label48 {
			get { return _Label48; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label48 = value; }
		}

		internal virtual System.Windows.Forms.Label Label49 {
			get { return _Label49; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label49 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAgriIncome {
			get { return _txtAgriIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtAgriIncome = value; }
		}

		internal virtual System.Windows.Forms.Label Label50 {
			get { return _Label50; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label50 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome {
			get { return _txtSchSITotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtSchSITotalIncome_TextChanged= txtDeductionChapVIA_TextChanged;
				if (_txtSchSITotalIncome != null)
				{
					_txtSchSITotalIncome.TextChanged -= __txtSchSITotalIncome_TextChanged;
				}
				_txtSchSITotalIncome = value;
				if (_txtSchSITotalIncome != null)
				{
					_txtSchSITotalIncome.TextChanged += __txtSchSITotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHPIncome {
			get { return _txtHPIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtHPIncome_TextChanged= txtSalIncome_TextChanged;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged -= __txtHPIncome_TextChanged;
				}
				_txtHPIncome = value;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged += __txtHPIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome {
			get { return _txtBalanceTotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtBalanceTotalIncome_TextChanged= txtSplIncome_TextChanged;
				EventHandler __txtBalanceTotalIncome_TextChanged1= txtDeductionChapVIA_TextChanged;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged -= __txtBalanceTotalIncome_TextChanged;
					_txtBalanceTotalIncome.TextChanged -= __txtBalanceTotalIncome_TextChanged1;
				}
				_txtBalanceTotalIncome = value;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged += __txtBalanceTotalIncome_TextChanged;
					_txtBalanceTotalIncome.TextChanged += __txtBalanceTotalIncome_TextChanged1;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTCG30Per {
			get { return _txtSTCG30Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtSTCG30Per = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSplIncome {
			get { return _txtSplIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtSplIncome_TextChanged= txtSplIncome_TextChanged;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged -= __txtSplIncome_TextChanged;
				}
				_txtSplIncome = value;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged += __txtSplIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalSTCG {
			get { return _txtTotalSTCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtTotalSTCG_TextChanged= txtTotalSTCG_TextChanged;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged -= __txtTotalSTCG_TextChanged;
				}
				_txtTotalSTCG = value;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged += __txtTotalSTCG_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome {
			get { return _txtGrossTotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtGrossTotalIncome_TextChanged= txtGrossTotalIncome_TextChanged;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= __txtGrossTotalIncome_TextChanged;
				}
				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += __txtGrossTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff {
			get { return _txtBfLossesSetOff; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtBfLossesSetOff_TextChanged= txtBalanceAftSetOff_TextChanged;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged -= __txtBfLossesSetOff_TextChanged;
				}
				_txtBfLossesSetOff = value;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged += __txtBfLossesSetOff_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff {
			get { return _txtBalanceAftSetOff; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtBalanceAftSetOff_TextChanged= txtBalanceAftSetOff_TextChanged;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged -= __txtBalanceAftSetOff_TextChanged;
				}
				_txtBalanceAftSetOff = value;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged += __txtBalanceAftSetOff_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLTCG {
			get { return _txtLTCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtLTCG_TextChanged= txtTotalSTCG_TextChanged;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged -= __txtLTCG_TextChanged;
				}
				_txtLTCG = value;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged += __txtLTCG_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear {
			get { return _txtLossesOfCurrentYear; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtLossesOfCurrentYear_TextChanged= txtTotal_TextChanged;
				if (_txtLossesOfCurrentYear != null)
				{
					_txtLossesOfCurrentYear.TextChanged -= __txtLossesOfCurrentYear_TextChanged;
				}
				_txtLossesOfCurrentYear = value;
				if (_txtLossesOfCurrentYear != null)
				{
					_txtLossesOfCurrentYear.TextChanged += __txtLossesOfCurrentYear_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome {
			get { return _txtTotalOtherSourceIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtTotalOtherSourceIncome_TextChanged= txtSalIncome_TextChanged;
				if (_txtTotalOtherSourceIncome != null)
				{
					_txtTotalOtherSourceIncome.TextChanged -= __txtTotalOtherSourceIncome_TextChanged;
				}
				_txtTotalOtherSourceIncome = value;
				if (_txtTotalOtherSourceIncome != null)
				{
					_txtTotalOtherSourceIncome.TextChanged += __txtTotalOtherSourceIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome {
			get { return _txtRaceHorseIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtRaceHorseIncome_TextChanged= txtOtherIncome_TextChanged;
				if (_txtRaceHorseIncome != null)
				{
					_txtRaceHorseIncome.TextChanged -= __txtRaceHorseIncome_TextChanged;
				}
				_txtRaceHorseIncome = value;
				if (_txtRaceHorseIncome != null)
				{
					_txtRaceHorseIncome.TextChanged += __txtRaceHorseIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCGIncome {
			get { return _txtCGIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtCGIncome_TextChanged= txtBTI4d_TextChanged;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged -= __txtCGIncome_TextChanged;
				}
				_txtCGIncome = value;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged += __txtCGIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncSplRate {
			get { return _txtIncSplRate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler __txtIncSplRate_TextChanged= txtOtherIncome_TextChanged;
				if (_txtIncSplRate != null)
				{
					_txtIncSplRate.TextChanged -= __txtIncSplRate_TextChanged;
				}
				_txtIncSplRate = value;
				if (_txtIncSplRate != null)
				{
					_txtIncSplRate.TextChanged += __txtIncSplRate_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label37 {
			get { return _Label37; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label37 = value; }
		}
		#endregion

	}
	
}
