using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        internal virtual Button Button92
        {
            get
            {
                return _Button92;
            }

            set
            {
                _Button92 = value;
            }
        }

        internal virtual FpSpread FpSpread92
        {
            get
            {
                return _FpSpread92;
            }

            set
            {
                _FpSpread92 = value;
            }
        }

        internal virtual Button Button97
        {
            get
            {
                return _Button97;
            }

            set
            {
                _Button97 = value;
            }
        }

        internal virtual FpSpread FpSpread97
        {
            get
            {
                return _FpSpread97;
            }

            set
            {
                _FpSpread97 = value;
            }
        }

        internal virtual SheetView SheetView1
        {
            get
            {
                return _SheetView1;
            }

            set
            {
                _SheetView1 = value;
            }
        }

        internal virtual Panel Panel103
        {
            get
            {
                return _Panel103;
            }

            set
            {
                _Panel103 = value;
            }
        }

        internal virtual Button Button98
        {
            get
            {
                return _Button98;
            }

            set
            {
                _Button98 = value;
            }
        }

        internal virtual FpSpread FpSpread98
        {
            get
            {
                return _FpSpread98;
            }

            set
            {
                _FpSpread98 = value;
            }
        }

        internal virtual Panel Panel104
        {
            get
            {
                return _Panel104;
            }

            set
            {
                _Panel104 = value;
            }
        }

        internal virtual Button Button99
        {
            get
            {
                return _Button99;
            }

            set
            {
                _Button99 = value;
            }
        }

        internal virtual FpSpread FpSpread99
        {
            get
            {
                return _FpSpread99;
            }

            set
            {
                _FpSpread99 = value;
            }
        }

        internal virtual Panel Panel105
        {
            get
            {
                return _Panel105;
            }

            set
            {
                _Panel105 = value;
            }
        }

        internal virtual Button Button100
        {
            get
            {
                return _Button100;
            }

            set
            {
                _Button100 = value;
            }
        }

        internal virtual FpSpread FpSpread100
        {
            get
            {
                return _FpSpread100;
            }

            set
            {
                _FpSpread100 = value;
            }
        }

        internal virtual Panel Panel106
        {
            get
            {
                return _Panel106;
            }

            set
            {
                _Panel106 = value;
            }
        }

        internal virtual Button Button101
        {
            get
            {
                return _Button101;
            }

            set
            {
                _Button101 = value;
            }
        }

        internal virtual FpSpread FpSpread101
        {
            get
            {
                return _FpSpread101;
            }

            set
            {
                _FpSpread101 = value;
            }
        }

        internal virtual Label Label35
        {
            get
            {
                return _Label35;
            }

            set
            {
                _Label35 = value;
            }
        }

        internal virtual TextBox txtCIN
        {
            get
            {
                return _txtCIN;
            }

            set
            {
                _txtCIN = value;
            }
        }

        internal virtual Label Label16
        {
            get
            {
                return _Label16;
            }

            set
            {
                _Label16 = value;
            }
        }

        internal virtual FpSpread sprMAT15
        {
            get
            {
                return _sprMAT15;
            }

            set
            {
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change -= sprMAT_Change;
                }

                _sprMAT15 = value;
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change += sprMAT_Change;
                }
            }
        }

        internal virtual SheetView sprMAT_Sheet1
        {
            get
            {
                return _sprMAT_Sheet1;
            }

            set
            {
                _sprMAT_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboPLAcntPrepAsperAGM
        {
            get
            {
                return _cboPLAcntPrepAsperAGM;
            }

            set
            {
                _cboPLAcntPrepAsperAGM = value;
            }
        }

        internal virtual ComboBox cboPLAcctFlg
        {
            get
            {
                return _cboPLAcctFlg;
            }

            set
            {
                _cboPLAcctFlg = value;
            }
        }

        internal virtual ComboBox cboPLAcntPrepSchedVICompAct
        {
            get
            {
                return _cboPLAcntPrepSchedVICompAct;
            }

            set
            {
                _cboPLAcntPrepSchedVICompAct = value;
            }
        }

        internal virtual Label Label64
        {
            get
            {
                return _Label64;
            }

            set
            {
                _Label64 = value;
            }
        }

        internal virtual Label Label71
        {
            get
            {
                return _Label71;
            }

            set
            {
                _Label71 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            set
            {
                _Label133 = value;
            }
        }

        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }

            set
            {
                _Label199 = value;
            }
        }

        internal virtual FpSpread sprMATC
        {
            get
            {
                return _sprMATC;
            }

            set
            {
                if (_sprMATC != null)
                {
                    _sprMATC.Change -= sprMATC_Change;
                }

                _sprMATC = value;
                if (_sprMATC != null)
                {
                    _sprMATC.Change += sprMATC_Change;
                }
            }
        }

        internal virtual SheetView sprMATC_Sheet1
        {
            get
            {
                return _sprMATC_Sheet1;
            }

            set
            {
                _sprMATC_Sheet1 = value;
            }
        }

        internal virtual TextBox txtAmtOfTaxWithCred
        {
            get
            {
                return _txtAmtOfTaxWithCred;
            }

            set
            {
                _txtAmtOfTaxWithCred = value;
            }
        }

        internal virtual TextBox txtTaxOthProvCurrAssYr
        {
            get
            {
                return _txtTaxOthProvCurrAssYr;
            }

            set
            {
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged -= txtTaxOthProvCurrAssYr_TextChanged;
                }

                _txtTaxOthProvCurrAssYr = value;
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged += txtTaxOthProvCurrAssYr_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxUs115JBCurrAssYr
        {
            get
            {
                return _txtTaxUs115JBCurrAssYr;
            }

            set
            {
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged -= txtTaxOthProvCurrAssYr_TextChanged;
                }

                _txtTaxUs115JBCurrAssYr = value;
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged += txtTaxOthProvCurrAssYr_TextChanged;
                }
            }

        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            set
            {
                _Label134 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            set
            {
                _Label135 = value;
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            set
            {
                _Label136 = value;
            }
        }

        internal virtual Label Label163
        {
            get
            {
                return _Label163;
            }

            set
            {
                _Label163 = value;
            }
        }

        internal virtual Label Label164
        {
            get
            {
                return _Label164;
            }

            set
            {
                _Label164 = value;
            }
        }

        internal virtual TextBox txtAmtMATLiabAllAssYrAvailSubseqYr
        {
            get
            {
                return _txtAmtMATLiabAllAssYrAvailSubseqYr;
            }

            set
            {
                _txtAmtMATLiabAllAssYrAvailSubseqYr = value;
            }
        }

        internal virtual TextBox txtAmtTaxCredUs115JAA
        {
            get
            {
                return _txtAmtTaxCredUs115JAA;
            }

            set
            {
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged -= txtAmtTaxCredUs115JAA_TextChanged;
                }

                _txtAmtTaxCredUs115JAA = value;
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged += txtAmtTaxCredUs115JAA_TextChanged;
                }
            }
        }

        internal virtual Label Label165
        {
            get
            {
                return _Label165;
            }

            set
            {
                _Label165 = value;
            }
        }

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }

            set
            {
                _Label197 = value;
            }
        }

        internal virtual TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            set
            {
                _TabPage4 = value;
            }
        }

        internal virtual FpSpread sprBBS
        {
            get
            {
                return _sprBBS;
            }

            set
            {
                if (_sprBBS != null)
                {
                    _sprBBS.Advance -= sprBBS_Advance;
                    _sprBBS.Change -= sprBBS_Change;
                    _sprBBS.MouseDown -= sprBBS_MouseDown;
                }

                _sprBBS = value;
                if (_sprBBS != null)
                {
                    _sprBBS.Advance += sprBBS_Advance;
                    _sprBBS.Change += sprBBS_Change;
                    _sprBBS.MouseDown += sprBBS_MouseDown;
                }
            }
        }

        internal virtual SheetView sprBBS_Sheet1
        {
            get
            {
                return _sprBBS_Sheet1;
            }

            set
            {
                _sprBBS_Sheet1 = value;
            }
        }

        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }

            set
            {
                _Label124 = value;
            }
        }

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }

            set
            {
                _Label132 = value;
            }
        }

        internal virtual TextBox txtIncChargeableNormalRate
        {
            get
            {
                return _txtIncChargeableNormalRate;
            }

            set
            {
                _txtIncChargeableNormalRate = value;
            }
        }

        internal virtual Label Label180
        {
            get
            {
                return _Label180;
            }

            set
            {
                _Label180 = value;
            }
        }

        internal virtual FpSpread sprBBSDetail
        {
            get
            {
                return _sprBBSDetail;
            }

            set
            {
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance -= sprBBSDetail_Advance;
                    _sprBBSDetail.MouseDown -= sprBBSDetail_MouseDown;
                }

                _sprBBSDetail = value;
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance += sprBBSDetail_Advance;
                    _sprBBSDetail.MouseDown += sprBBSDetail_MouseDown;
                }
            }
        }

        internal virtual SheetView sprBBSDetail_Sheet1
        {
            get
            {
                return _sprBBSDetail_Sheet1;
            }

            set
            {
                _sprBBSDetail_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            set
            {
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= sprSetoffBfLosses_Change;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += sprSetoffBfLosses_Change;
                }
            }
        }

        internal virtual SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            set
            {
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= sprCurrYearSetoff_Change;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += sprCurrYearSetoff_Change;
                }
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }

            set
            {
                _Label69 = value;
            }
        }

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            set
            {
                _lblFillFrom = value;
            }
        }

        internal virtual PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            set
            {
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= PicPrint_Click;
                    _PicPrint.MouseEnter -= PicPrint_MouseEnter;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += PicPrint_Click;
                    _PicPrint.MouseEnter += PicPrint_MouseEnter;
                }
            }
        }

        internal virtual PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            set
            {
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter -= PicFillFrmComputation_MouseEnter;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter += PicFillFrmComputation_MouseEnter;
                }
            }
        }

        internal virtual PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            set
            {
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= PicValidateData_Click;
                    _PicValidateData.MouseEnter -= PicValidateData_MouseEnter;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += PicValidateData_Click;
                    _PicValidateData.MouseEnter += PicValidateData_MouseEnter;
                }
            }
        }
    }
}
