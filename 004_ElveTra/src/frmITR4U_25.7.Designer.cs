using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {

        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            get
            {
                return _spr80CDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80CDetails_Sheet1 = value;
            }
        }

        internal virtual Label Label214
        {
            get
            {
                return _Label214;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        internal virtual TextBox txtGrossTotIncomeIncLTCG112A
        {
            get
            {
                return _txtGrossTotIncomeIncLTCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGrossTotIncomeIncLTCG112A = value;
            }
        }

        internal virtual Label Label215
        {
            get
            {
                return _Label215;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label215 = value;
            }
        }

        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual Label Label534
        {
            get
            {
                return _Label534;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label534 = value;
            }
        }

        internal virtual MaskedTextBox mskITRUpan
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

        internal virtual Label Label535
        {
            get
            {
                return _Label535;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label535 = value;
            }
        }

        internal virtual ComboBox cboITRUITRType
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

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            get
            {
                return _sprITRUReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprReturn_Advance;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= value_Advance;
                }

                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += value_Advance;
                }
            }
        }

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

        internal virtual ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_SelectedIndexChanged = cboITRUTaxReturn_SelectedIndexChanged;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= value_SelectedIndexChanged;
                }

                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += value_SelectedIndexChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get
            {
                return _sprITRUReasons;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprReasons_Advance;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance -= value_Advance;
                }

                _sprITRUReasons = value;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance += value_Advance;
                }
            }
        }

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

        internal virtual ComboBox cboITRUTaxcredit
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

        internal virtual Label Label536
        {
            get
            {
                return _Label536;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }

        internal virtual ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_SelectedIndexChanged = cboITRUAssyr_SelectedIndexChanged;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged -= value_SelectedIndexChanged;
                }

                _cboITRUAssyr = value;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged += value_SelectedIndexChanged;
                }
            }
        }

        internal virtual Label Label537
        {
            get
            {
                return _Label537;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label537 = value;
            }
        }

        internal virtual Label Label538
        {
            get
            {
                return _Label538;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label538 = value;
            }
        }

        internal virtual ComboBox cboITRUField139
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

        internal virtual Label Label539
        {
            get
            {
                return _Label539;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label539 = value;
            }
        }

        internal virtual TextBox txtITRUAssesseeName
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

        internal virtual Label Label540
        {
            get
            {
                return _Label540;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label540 = value;
            }
        }

        internal virtual Label Label541
        {
            get
            {
                return _Label541;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label541 = value;
            }
        }

        internal virtual Label Label542
        {
            get
            {
                return _Label542;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label542 = value;
            }
        }

        internal virtual Label Label543
        {
            get
            {
                return _Label543;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }

        internal virtual ComboBox cboITRUpdatingInc
        {
            get
            {
                return _cboITRUpdatingInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUpdatingInc = value;
            }
        }

        internal virtual Label Label544
        {
            get
            {
                return _Label544;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label544 = value;
            }
        }

        internal virtual ComboBox cboITRUfill139
        {
            get
            {
                return _cboITRUfill139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUfill139 = value;
            }
        }

        internal virtual Label Label545
        {
            get
            {
                return _Label545;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label545 = value;
            }
        }

        internal virtual Label Label546
        {
            get
            {
                return _Label546;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label546 = value;
            }
        }

        internal virtual TextBox txtITRUAdhaarId
        {
            get
            {
                return _txtITRUAdhaarId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarId = value;
            }
        }

        internal virtual Label Label547
        {
            get
            {
                return _Label547;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label547 = value;
            }
        }

        internal virtual Label Label548
        {
            get
            {
                return _Label548;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label548 = value;
            }
        }

        internal virtual TextBox txtITRUAdhaarNo
        {
            get
            {
                return _txtITRUAdhaarNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        internal virtual MaskedTextBox mskITRUDate
        {
            get
            {
                return _mskITRUDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = mskITRUDate_TextChanged;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged -= value_TextChanged;
                }

                _mskITRUDate = value;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAck
        {
            get
            {
                return _txtITRUAck;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAck_TextChanged;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged -= value_TextChanged;
                }

                _txtITRUAck = value;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual Label Label549
        {
            get
            {
                return _Label549;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label549 = value;
            }
        }

        internal virtual Label Label550
        {
            get
            {
                return _Label550;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label550 = value;
            }
        }

        internal virtual Label Label551
        {
            get
            {
                return _Label551;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label551 = value;
            }
        }

        internal virtual Label Label552
        {
            get
            {
                return _Label552;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label552 = value;
            }
        }

        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUTax140B_TextChanged;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= value_TextChanged;
                }

                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRURegularSA
        {
            get
            {
                return _txtITRURegularSA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
                if (_txtITRURegularSA != null)
                {
                    _txtITRURegularSA.TextChanged -= value_TextChanged;
                }

                _txtITRURegularSA = value;
                if (_txtITRURegularSA != null)
                {
                    _txtITRURegularSA.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged -= value_TextChanged;
                }

                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRURefundIssue
        {
            get
            {
                return _txtITRURefundIssue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
                if (_txtITRURefundIssue != null)
                {
                    _txtITRURefundIssue.TextChanged -= value_TextChanged;
                }

                _txtITRURefundIssue = value;
                if (_txtITRURefundIssue != null)
                {
                    _txtITRURefundIssue.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRURefundClaimed
        {
            get
            {
                return _txtITRURefundClaimed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
                if (_txtITRURefundClaimed != null)
                {
                    _txtITRURefundClaimed.TextChanged -= value_TextChanged;
                }

                _txtITRURefundClaimed = value;
                if (_txtITRURefundClaimed != null)
                {
                    _txtITRURefundClaimed.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= value_TextChanged;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged -= value_TextChanged;
                }

                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUTaxDue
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

        internal virtual TextBox txtITRUNetAmtPayable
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

        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtITRUAddiTaxLia_TextChanged;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= value_TextChanged;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= value_TextChanged;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= value_TextChanged;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual Label Label559
        {
            get
            {
                return _Label559;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        internal virtual Label Label560
        {
            get
            {
                return _Label560;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label560 = value;
            }
        }

        internal virtual Label Label561
        {
            get
            {
                return _Label561;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual Label Label562
        {
            get
            {
                return _Label562;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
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

        internal virtual Label Label563
        {
            get
            {
                return _Label563;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label563 = value;
            }
        }
    }
}
