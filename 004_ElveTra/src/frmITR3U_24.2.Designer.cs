using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Panel Panel1
        {
            get
            {
                return _Panel1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicPrint_Click;
                EventHandler obj2 = PicPrint_MouseEnter;
                if (_PicPrint is object)
                {
                    _PicPrint.Click -= obj1;
                    _PicPrint.MouseEnter -= obj2;
                }

                _PicPrint = value;
                if (_PicPrint is object)
                {
                    _PicPrint.Click += obj1;
                    _PicPrint.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicFillFrmComputation_Click;
                EventHandler obj2 = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation is object)
                {
                    _PicFillFrmComputation.Click -= obj1;
                    _PicFillFrmComputation.MouseEnter -= obj2;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation is object)
                {
                    _PicFillFrmComputation.Click += obj1;
                    _PicFillFrmComputation.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicNonEReturnAckno_Click;
                EventHandler obj2 = PicNonEReturnAckno_MouseHover;
                EventHandler obj3 = PicNonEReturnAckno_MouseEnter;
                if (_PicNonEReturnAckno is object)
                {
                    _PicNonEReturnAckno.Click -= obj1;
                    _PicNonEReturnAckno.MouseHover -= obj2;
                    _PicNonEReturnAckno.MouseEnter -= obj3;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno is object)
                {
                    _PicNonEReturnAckno.Click += obj1;
                    _PicNonEReturnAckno.MouseHover += obj2;
                    _PicNonEReturnAckno.MouseEnter += obj3;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicValidateData_Click;
                EventHandler obj2 = PicValidateData_MouseEnter;
                if (_PicValidateData is object)
                {
                    _PicValidateData.Click -= obj1;
                    _PicValidateData.MouseEnter -= obj2;
                }

                _PicValidateData = value;
                if (_PicValidateData is object)
                {
                    _PicValidateData.Click += obj1;
                    _PicValidateData.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicUploadReturn_Click;
                EventHandler obj2 = PicUploadReturn_MouseEnter;
                if (_PicUploadReturn is object)
                {
                    _PicUploadReturn.Click -= obj1;
                    _PicUploadReturn.MouseEnter -= obj2;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn is object)
                {
                    _PicUploadReturn.Click += obj1;
                    _PicUploadReturn.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicImportXML_Click;
                EventHandler obj2 = PicImportXML_MouseEnter;
                if (_PicImportJson is object)
                {
                    _PicImportJson.Click -= obj1;
                    _PicImportJson.MouseEnter -= obj2;
                }

                _PicImportJson = value;
                if (_PicImportJson is object)
                {
                    _PicImportJson.Click += obj1;
                    _PicImportJson.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateXML
        {
            get
            {
                return _PicGenerateXML;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicGenerateXML_Click;
                EventHandler obj2 = PicGenerateXML_MouseEnter;
                if (_PicGenerateXML is object)
                {
                    _PicGenerateXML.Click -= obj1;
                    _PicGenerateXML.MouseEnter -= obj2;
                }

                _PicGenerateXML = value;
                if (_PicGenerateXML is object)
                {
                    _PicGenerateXML.Click += obj1;
                    _PicGenerateXML.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicPreview_Click;
                EventHandler obj2 = PicPreview_MouseEnter;
                if (_PicPreview is object)
                {
                    _PicPreview.Click -= obj1;
                    _PicPreview.MouseEnter -= obj2;
                }

                _PicPreview = value;
                if (_PicPreview is object)
                {
                    _PicPreview.Click += obj1;
                    _PicPreview.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = PicSave_Click;
                EventHandler obj2 = PicSave_MouseEnter;
                if (_PicSave is object)
                {
                    _PicSave.Click -= obj1;
                    _PicSave.MouseEnter -= obj2;
                }

                _PicSave = value;
                if (_PicSave is object)
                {
                    _PicSave.Click += obj1;
                    _PicSave.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = btnNext_Click;
                if (_btnNext is object)
                {
                    _btnNext.Click -= obj1;
                }

                _btnNext = value;
                if (_btnNext is object)
                {
                    _btnNext.Click += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = btnPrev_Click;
                if (_btnPrev is object)
                {
                    _btnPrev.Click -= obj1;
                }

                _btnPrev = value;
                if (_btnPrev is object)
                {
                    _btnPrev.Click += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = TabControl1_Click;
                DrawItemEventHandler obj2 = TabControl1_DrawItem;
                if (_TabControl1 is object)
                {
                    _TabControl1.Click -= obj1;
                    _TabControl1.DrawItem -= obj2;
                }

                _TabControl1 = value;
                if (_TabControl1 is object)
                {
                    _TabControl1.Click += obj1;
                    _TabControl1.DrawItem += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtTotal_TextChanged;
                if (_txtTotal is object)
                {
                    _txtTotal.TextChanged -= obj1;
                }

                _txtTotal = value;
                if (_txtTotal is object)
                {
                    _txtTotal.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSTCG15Per_TextChanged;
                EventHandler obj2 = txtSTCG15Per_TextChanged;
                if (_txtSTCGAppRate is object)
                {
                    _txtSTCGAppRate.TextChanged -= obj1;
                    _txtSTCGAppRate.TextChanged -= obj2;
                }

                _txtSTCGAppRate = value;
                if (_txtSTCGAppRate is object)
                {
                    _txtSTCGAppRate.TextChanged += obj1;
                    _txtSTCGAppRate.TextChanged += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label222
        {
            get
            {
                return _Label222;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSalIncome_TextChanged;
                if (_txtSalIncome is object)
                {
                    _txtSalIncome.TextChanged -= obj1;
                }

                _txtSalIncome = value;
                if (_txtSalIncome is object)
                {
                    _txtSalIncome.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label35
        {
            get
            {
                return _Label35;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtDeductionChapVIA_TextChanged;
                if (_txtSchSITotalIncome is object)
                {
                    _txtSchSITotalIncome.TextChanged -= obj1;
                }

                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome is object)
                {
                    _txtSchSITotalIncome.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return _txtHPIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSalIncome_TextChanged;
                if (_txtHPIncome is object)
                {
                    _txtHPIncome.TextChanged -= obj1;
                }

                _txtHPIncome = value;
                if (_txtHPIncome is object)
                {
                    _txtHPIncome.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
        {
            get
            {
                return _txtBalanceTotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSplIncome_TextChanged;
                EventHandler obj2 = txtDeductionChapVIA_TextChanged;
                if (_txtBalanceTotalIncome is object)
                {
                    _txtBalanceTotalIncome.TextChanged -= obj1;
                    _txtBalanceTotalIncome.TextChanged -= obj2;
                }

                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome is object)
                {
                    _txtBalanceTotalIncome.TextChanged += obj1;
                    _txtBalanceTotalIncome.TextChanged += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per
        {
            get
            {
                return _txtSTCG15Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSTCG15Per_TextChanged;
                if (_txtSTCG15Per is object)
                {
                    _txtSTCG15Per.TextChanged -= obj1;
                }

                _txtSTCG15Per = value;
                if (_txtSTCG15Per is object)
                {
                    _txtSTCG15Per.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return _txtSTCG30Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSplIncome_TextChanged;
                if (_txtSplIncome is object)
                {
                    _txtSplIncome.TextChanged -= obj1;
                }

                _txtSplIncome = value;
                if (_txtSplIncome is object)
                {
                    _txtSplIncome.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return _txtTotalSTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtTotalSTCG_TextChanged;
                if (_txtTotalSTCG is object)
                {
                    _txtTotalSTCG.TextChanged -= obj1;
                }

                _txtTotalSTCG = value;
                if (_txtTotalSTCG is object)
                {
                    _txtTotalSTCG.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtGrossTotalIncome_TextChanged;
                if (_txtGrossTotalIncome is object)
                {
                    _txtGrossTotalIncome.TextChanged -= obj1;
                }

                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome is object)
                {
                    _txtGrossTotalIncome.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG10Per
        {
            get
            {
                return _txtLTCG10Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtLTCG15Per_TextChanged;
                if (_txtLTCG10Per is object)
                {
                    _txtLTCG10Per.TextChanged -= obj1;
                }

                _txtLTCG10Per = value;
                if (_txtLTCG10Per is object)
                {
                    _txtLTCG10Per.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
        {
            get
            {
                return _txtBfLossesSetOff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtBalanceAftSetOff_TextChanged;
                if (_txtBfLossesSetOff is object)
                {
                    _txtBfLossesSetOff.TextChanged -= obj1;
                }

                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff is object)
                {
                    _txtBfLossesSetOff.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per
        {
            get
            {
                return _txtLTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtLTCG15Per_TextChanged;
                if (_txtLTCG20Per is object)
                {
                    _txtLTCG20Per.TextChanged -= obj1;
                }

                _txtLTCG20Per = value;
                if (_txtLTCG20Per is object)
                {
                    _txtLTCG20Per.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
        {
            get
            {
                return _txtBalanceAftSetOff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtBalanceAftSetOff_TextChanged;
                if (_txtBalanceAftSetOff is object)
                {
                    _txtBalanceAftSetOff.TextChanged -= obj1;
                }

                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff is object)
                {
                    _txtBalanceAftSetOff.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return _txtLTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtTotalSTCG_TextChanged;
                if (_txtLTCG is object)
                {
                    _txtLTCG.TextChanged -= obj1;
                }

                _txtLTCG = value;
                if (_txtLTCG is object)
                {
                    _txtLTCG.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtTotal_TextChanged;
                if (_txtLossesOfCurrentYear is object)
                {
                    _txtLossesOfCurrentYear.TextChanged -= obj1;
                }

                _txtLossesOfCurrentYear = value;
                if (_txtLossesOfCurrentYear is object)
                {
                    _txtLossesOfCurrentYear.TextChanged += obj1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj1 = txtSalIncome_TextChanged;
                if (_txtTotalOtherSourceIncome is object)
                {
                    _txtTotalOtherSourceIncome.TextChanged -= obj1;
                }

                _txtTotalOtherSourceIncome = value;
                if (_txtTotalOtherSourceIncome is object)
                {
                    _txtTotalOtherSourceIncome.TextChanged += obj1;
                }
            }
        }
    }
}
