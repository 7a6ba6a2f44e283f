using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Panel Panel1
        {
            get
            {
                return _Panel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }
        internal virtual System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }
        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicPrint_Click;
                EventHandler eventHandler1 = PicPrint_MouseEnter;
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= eventHandler;
                    _PicPrint.MouseEnter -= eventHandler1;
                }
                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += eventHandler;
                    _PicPrint.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicFillFrmComputation_Click;
                EventHandler eventHandler1 = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= eventHandler;
                    _PicFillFrmComputation.MouseEnter -= eventHandler1;
                }
                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += eventHandler;
                    _PicFillFrmComputation.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicNonEReturnAckno_Click;
                EventHandler eventHandler1 = PicNonEReturnAckno_MouseHover;
                EventHandler eventHandler2 = PicNonEReturnAckno_MouseEnter;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= eventHandler;
                    _PicNonEReturnAckno.MouseHover -= eventHandler1;
                    _PicNonEReturnAckno.MouseEnter -= eventHandler2;
                }
                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += eventHandler;
                    _PicNonEReturnAckno.MouseHover += eventHandler1;
                    _PicNonEReturnAckno.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicValidateData_Click;
                EventHandler eventHandler1 = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= eventHandler;
                    _PicValidateData.MouseEnter -= eventHandler1;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += eventHandler;
                    _PicValidateData.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicUploadReturn_Click;
                EventHandler eventHandler1 = PicUploadReturn_MouseEnter;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= eventHandler;
                    _PicUploadReturn.MouseEnter -= eventHandler1;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += eventHandler;
                    _PicUploadReturn.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicImportXML_Click;
                EventHandler eventHandler1 = PicImportXML_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= eventHandler;
                    _PicImportJson.MouseEnter -= eventHandler1;
                }
                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += eventHandler;
                    _PicImportJson.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateXML
        {
            get
            {
                return _PicGenerateXML;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicGenerateXML_Click;
                EventHandler eventHandler1 = PicGenerateXML_MouseEnter;
                if (_PicGenerateXML != null)
                {
                    _PicGenerateXML.Click -= eventHandler;
                    _PicGenerateXML.MouseEnter -= eventHandler1;
                }
                _PicGenerateXML = value;
                if (_PicGenerateXML != null)
                {
                    _PicGenerateXML.Click += eventHandler;
                    _PicGenerateXML.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicPreview_Click;
                EventHandler eventHandler1 = PicPreview_MouseEnter;
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= eventHandler;
                    _PicPreview.MouseEnter -= eventHandler1;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += eventHandler;
                    _PicPreview.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicSave_Click;
                EventHandler eventHandler1 = PicSave_MouseEnter;
                if (_PicSave != null)
                {
                    _PicSave.Click -= eventHandler;
                    _PicSave.MouseEnter -= eventHandler1;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += eventHandler;
                    _PicSave.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnNext_Click;
                if (_btnNext != null)
                {
                    _btnNext.Click -= eventHandler;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnPrev_Click;
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= eventHandler;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = TabControl1_Click;
                DrawItemEventHandler drawItemEventHandler = TabControl1_DrawItem;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click -= eventHandler;
                    _TabControl1.DrawItem -= drawItemEventHandler;
                }

                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click += eventHandler;
                    _TabControl1.DrawItem += drawItemEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label142
        {
            get
            {
                return _Label142;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotal_TextChanged;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged -= eventHandler;
                }

                _txtTotal = value;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAggregateIncome
        {
            get
            {
                return _txtAggregateIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAggregateIncome = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate
        {
            get
            {
                return _txtSTCGAppRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSTCG15Per_TextChanged;
                EventHandler eventHandler1 = txtSTCG15Per_TextChanged;
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged -= eventHandler;
                    _txtSTCGAppRate.TextChanged -= eventHandler1;
                }

                _txtSTCGAppRate = value;
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged += eventHandler;
                    _txtSTCGAppRate.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label222
        {
            get
            {
                return _Label222;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            get
            {
                return _txtSalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSalIncome_TextChanged;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= eventHandler;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label35
        {
            get
            {
                return _Label35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label36
        {
            get
            {
                return _Label36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label44
        {
            get
            {
                return _Label44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label48
        {
            get
            {
                return _Label48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncome = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return _Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDeductionChapVIA_TextChanged;
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged -= eventHandler;
                }

                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return _txtHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSalIncome_TextChanged;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged -= eventHandler;
                }

                _txtHPIncome = value;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
        {
            get
            {
                return _txtBalanceTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSplIncome_TextChanged;
                EventHandler eventHandler1 = txtDeductionChapVIA_TextChanged;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged -= eventHandler;
                    _txtBalanceTotalIncome.TextChanged -= eventHandler1;
                }

                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged += eventHandler;
                    _txtBalanceTotalIncome.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per
        {
            get
            {
                return _txtSTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSTCG15Per_TextChanged;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged -= eventHandler;
                }

                _txtSTCG15Per = value;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return _txtSTCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCG30Per = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSplIncome
        {
            get
            {
                return _txtSplIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSplIncome_TextChanged;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged -= eventHandler;
                }

                _txtSplIncome = value;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return _txtTotalSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalSTCG_TextChanged;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged -= eventHandler;
                }

                _txtTotalSTCG = value;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTotalIncome_TextChanged;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged -= eventHandler;
                }

                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG10Per
        {
            get
            {
                return _txtLTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtLTCG15Per_TextChanged;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged -= eventHandler;
                }

                _txtLTCG10Per = value;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
        {
            get
            {
                return _txtBfLossesSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtBalanceAftSetOff_TextChanged;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged -= eventHandler;
                }

                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per
        {
            get
            {
                return _txtLTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtLTCG15Per_TextChanged;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged -= eventHandler;
                }

                _txtLTCG20Per = value;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
        {
            get
            {
                return _txtBalanceAftSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtBalanceAftSetOff_TextChanged;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged -= eventHandler;
                }

                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return _txtLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalSTCG_TextChanged;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged -= eventHandler;
                }

                _txtLTCG = value;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotal_TextChanged;
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged -= eventHandler;
                }

                _txtLossesOfCurrentYear = value;
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSalIncome_TextChanged;
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged -= eventHandler;
                }

                _txtTotalOtherSourceIncome = value;
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged += eventHandler;
                }
            }
        }
    }
}
