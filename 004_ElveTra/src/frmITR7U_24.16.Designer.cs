using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using FarPoint.CalcEngine;
namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtITRUAmtPayableonLastValidRet;

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= eventHandler;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAmtPayable;

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged -= eventHandler;
                }

                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAddiTaxLia_TextChanged);
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= eventHandler;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= eventHandler;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= eventHandler;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label878;

        internal virtual System.Windows.Forms.Label Label878
        {
            get
            {
                return _Label878;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label878 = value;
            }
        }

        private System.Windows.Forms.Label _Label879;

        internal virtual System.Windows.Forms.Label Label879
        {
            get
            {
                return _Label879;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label879 = value;
            }
        }

        private System.Windows.Forms.Label _Label880;

        internal virtual System.Windows.Forms.Label Label880
        {
            get
            {
                return _Label880;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label880 = value;
            }
        }

        private System.Windows.Forms.Label _Label881;

        internal virtual System.Windows.Forms.Label Label881
        {
            get
            {
                return _Label881;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label881 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUtotInconLastValidRet;

        internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        private System.Windows.Forms.Label _Label882;

        internal virtual System.Windows.Forms.Label Label882
        {
            get
            {
                return _Label882;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label882 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUTotHead;

        internal virtual System.Windows.Forms.TextBox txtITRUTotHead
        {
            get
            {
                return _txtITRUTotHead;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUTotHead_TextChanged);
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged -= eventHandler;
                }

                _txtITRUTotHead = value;
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label883;

        internal virtual System.Windows.Forms.Label Label883
        {
            get
            {
                return _Label883;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label883 = value;
            }
        }

        private System.Windows.Forms.Label _Label884;

        internal virtual System.Windows.Forms.Label Label884
        {
            get
            {
                return _Label884;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label884 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUCG;

        internal virtual System.Windows.Forms.TextBox txtITRUCG
        {
            get
            {
                return _txtITRUCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged -= eventHandler;
                }

                _txtITRUCG = value;
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label885;

        internal virtual System.Windows.Forms.Label Label885
        {
            get
            {
                return _Label885;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label885 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUHP;

        internal virtual System.Windows.Forms.TextBox txtITRUHP
        {
            get
            {
                return _txtITRUHP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged -= eventHandler;
                }

                _txtITRUHP = value;
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label886;

        internal virtual System.Windows.Forms.Label Label886
        {
            get
            {
                return _Label886;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label886 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUOS;

        internal virtual System.Windows.Forms.TextBox txtITRUOS
        {
            get
            {
                return _txtITRUOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged -= eventHandler;
                }

                _txtITRUOS = value;
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label887;

        internal virtual System.Windows.Forms.Label Label887
        {
            get
            {
                return _Label887;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label887 = value;
            }
        }

        private System.Windows.Forms.Label _Label888;

        internal virtual System.Windows.Forms.Label Label888
        {
            get
            {
                return _Label888;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label888 = value;
            }
        }

        private System.Windows.Forms.Label _Label889;

        internal virtual System.Windows.Forms.Label Label889
        {
            get
            {
                return _Label889;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label889 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUTotIncPartBTI;

        internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUBP;

        internal virtual System.Windows.Forms.TextBox txtITRUBP
        {
            get
            {
                return _txtITRUBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged -= eventHandler;
                }

                _txtITRUBP = value;
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label890;

        internal virtual System.Windows.Forms.Label Label890
        {
            get
            {
                return _Label890;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label890 = value;
            }
        }

        private System.Windows.Forms.Label _Label891;

        internal virtual System.Windows.Forms.Label Label891
        {
            get
            {
                return _Label891;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label891 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAmtRefundable;

        internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged -= eventHandler;
                }

                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUSal;

        internal virtual System.Windows.Forms.TextBox txtITRUSal
        {
            get
            {
                return _txtITRUSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged -= eventHandler;
                }

                _txtITRUSal = value;
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label892;

        internal virtual System.Windows.Forms.Label Label892
        {
            get
            {
                return _Label892;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label892 = value;
            }
        }

        private System.Windows.Forms.Label _Label893;

        internal virtual System.Windows.Forms.Label Label893
        {
            get
            {
                return _Label893;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label893 = value;
            }
        }

        private System.Windows.Forms.Label _Label894;

        internal virtual System.Windows.Forms.Label Label894
        {
            get
            {
                return _Label894;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label894 = value;
            }
        }

        private System.Windows.Forms.Label _Label895;

        internal virtual System.Windows.Forms.Label Label895
        {
            get
            {
                return _Label895;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label895 = value;
            }
        }

        private System.Windows.Forms.Label _Label896;

        internal virtual System.Windows.Forms.Label Label896
        {
            get
            {
                return _Label896;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label896 = value;
            }
        }

        private System.Windows.Forms.Label _Label897;

        internal virtual System.Windows.Forms.Label Label897
        {
            get
            {
                return _Label897;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label897 = value;
            }
        }

        private System.Windows.Forms.Label _Label898;

        internal virtual System.Windows.Forms.Label Label898
        {
            get
            {
                return _Label898;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label898 = value;
            }
        }

        private System.Windows.Forms.Label _Label899;

        internal virtual System.Windows.Forms.Label Label899
        {
            get
            {
                return _Label899;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label899 = value;
            }
        }

        private System.Windows.Forms.Label _Label900;

        internal virtual System.Windows.Forms.Label Label900
        {
            get
            {
                return _Label900;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label900 = value;
            }
        }

        private System.Windows.Forms.Label _Label901;

        internal virtual System.Windows.Forms.Label Label901
        {
            get
            {
                return _Label901;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label901 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskITRUpan;

        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
        {
            get
            {
                return _mskITRUpan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        private System.Windows.Forms.Label _Label902;

        internal virtual System.Windows.Forms.Label Label902
        {
            get
            {
                return _Label902;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label902 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUITRType;

        internal virtual System.Windows.Forms.ComboBox cboITRUITRType
        {
            get
            {
                return _cboITRUITRType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            get
            {
                return _sprITRUReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprReturn_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprITRUReturn_MouseDown);
                if ((_sprITRUReturn != null))
                {
                    _sprITRUReturn.Advance -= advanceEventHandler;
                    _sprITRUReturn.MouseDown -= mouseEventHandler;
                }

                _sprITRUReturn = value;
                if ((_sprITRUReturn != null))
                {
                    _sprITRUReturn.Advance += advanceEventHandler;
                    _sprITRUReturn.MouseDown += mouseEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {
            get
            {
                return _sprITRUReturn_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(cboITRUTaxReturn_SelectedIndexChanged);
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= eventHandler;
                }

                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += eventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get
            {
                return _sprITRUReasons;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprReasons_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprITRUReasons_MouseDown);
                if ((_sprITRUReasons != null))
                {
                    _sprITRUReasons.Advance -= advanceEventHandler;
                    _sprITRUReasons.MouseDown -= mouseEventHandler;
                }

                _sprITRUReasons = value;
                if ((_sprITRUReasons != null))
                {
                    _sprITRUReasons.Advance += advanceEventHandler;
                    _sprITRUReasons.MouseDown += mouseEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
        {
            get
            {
                return _sprITRUReasons_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
        {
            get
            {
                return _cboITRUTaxcredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        private System.Windows.Forms.Label _Label903;

        internal virtual System.Windows.Forms.Label Label903
        {
            get
            {
                return _Label903;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label903 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUAssyr;

        internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(cboITRUAssyr_SelectedIndexChanged);
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged -= eventHandler;
                }

                _cboITRUAssyr = value;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label904;

        internal virtual System.Windows.Forms.Label Label904
        {
            get
            {
                return _Label904;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label904 = value;
            }
        }

        private System.Windows.Forms.Label _Label905;

        internal virtual System.Windows.Forms.Label Label905
        {
            get
            {
                return _Label905;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label905 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUField139;

        internal virtual System.Windows.Forms.ComboBox cboITRUField139
        {
            get
            {
                return _cboITRUField139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        private System.Windows.Forms.Label _Label906;

        internal virtual System.Windows.Forms.Label Label906
        {
            get
            {
                return _Label906;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label906 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAssesseeName;

        internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName
        {
            get
            {
                return _txtITRUAssesseeName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        private System.Windows.Forms.Label _Label907;

        internal virtual System.Windows.Forms.Label Label907
        {
            get
            {
                return _Label907;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label907 = value;
            }
        }

        private System.Windows.Forms.Label _Label908;

        internal virtual System.Windows.Forms.Label Label908
        {
            get
            {
                return _Label908;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label908 = value;
            }
        }

        private System.Windows.Forms.Label _Label909;

        internal virtual System.Windows.Forms.Label Label909
        {
            get
            {
                return _Label909;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label909 = value;
            }
        }

        private System.Windows.Forms.Label _Label910;

        internal virtual System.Windows.Forms.Label Label910
        {
            get
            {
                return _Label910;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label910 = value;
            }
        }
    }
}
