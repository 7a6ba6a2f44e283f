using System.Runtime.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.GroupBox grbCoOwnProperty
        {
            get { return _grbCoOwnProperty; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _grbCoOwnProperty = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get { return _sprITR2CoOwnerProp; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprITR2CoOwnerProp_Advance;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2CoOwnerProp_MouseDown;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance -= eventHandler;
                    _sprITR2CoOwnerProp.MouseDown -= mouseEventHandler;
                }

                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance += eventHandler;
                    _sprITR2CoOwnerProp.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get { return _sprITR2CoOwnerProp_Sheet1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2CoOwnerProp_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get { return _txtTotalElgDonation; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtTotalElgDonation_TextChanged;
                if (_txtTotalElgDonation != null)
                {
                    _txtTotalElgDonation.TextChanged -= eventHandler;
                }

                _txtTotalElgDonation = value;
                if (_txtTotalElgDonation != null)
                {
                    _txtTotalElgDonation.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncChargableSal
        {
            get { return _txtIncChargableSal; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIncChargableSal = value; }
        }

        internal virtual System.Windows.Forms.Label Label221
        {
            get { return _Label221; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label221 = value; }
        }

        internal virtual System.Windows.Forms.Label Label219
        {
            get { return _Label219; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label219 = value; }
        }

        internal virtual System.Windows.Forms.Label Label218
        {
            get { return _Label218; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label218 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get { return _txtTotalTaxRefund; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalTaxRefund = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get { return _cboYNOutsideIndia; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboYNOutsideIndia = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get { return _txtTxReliefUS90A; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTxReliefUS90A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get { return _txtTotTaxOnFSI; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotTaxOnFSI = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate
        {
            get { return _txtSTCGAppRate; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtSTCG15Per_TextChanged;
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged -= eventHandler;
                }

                _txtSTCGAppRate = value;
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label222
        {
            get { return _Label222; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label222 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate
        {
            get { return _txtTaxPybleOnRebate; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtTaxPybleOnRebate_TextChanged;
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged -= eventHandler;
                }

                _txtTaxPybleOnRebate = value;
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRebate87A
        {
            get { return _txtRebate87A; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtRebate87A_TextChanged;
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged -= eventHandler;
                }

                _txtRebate87A = value;
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label226
        {
            get { return _Label226; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label226 = value; }
        }

        internal virtual System.Windows.Forms.Label Label225
        {
            get { return _Label225; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label225 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSurcharge
        {
            get { return _txtSurcharge; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtSurcharge_TextChanged;
                System.EventHandler eventHandler1 = txtSurcharge25per_TextChanged;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged -= eventHandler;
                    _txtSurcharge.TextChanged -= eventHandler1;
                }

                _txtSurcharge = value;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged += eventHandler;
                    _txtSurcharge.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label227
        {
            get { return _Label227; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label227 = value; }
        }

        internal virtual System.Windows.Forms.Label Label232
        {
            get { return _Label232; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label232 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get { return _txtIncChrgAtSpecialRate; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtWinningFromLotteries_TextChanged;
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged -= eventHandler;
                }

                _txtIncChrgAtSpecialRate = value;
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get { return _txtWinningFromLotteries; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtWinningFromLotteries_TextChanged;
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged -= eventHandler;
                }

                _txtWinningFromLotteries = value;
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label233
        {
            get { return _Label233; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label233 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage15
        {
            get { return _TabPage15; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage15 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage16
        {
            get { return _TabPage16; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage16 = value; }
        }

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get { return _lblFillFrom; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblFillFrom = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            get { return _TabPage1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage1 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCountry
        {
            get { return _cboCountry; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCountry = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail2
        {
            get { return _txtEmail2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtEmail2 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCivilCode
        {
            get { return _cboCivilCode; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCivilCode = value; }
        }

        internal virtual System.Windows.Forms.Label Label33
        {
            get { return _Label33; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label33 = value; }
        }

        internal virtual System.Windows.Forms.Label Label192
        {
            get { return _Label192; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label192 = value; }
        }

        internal virtual System.Windows.Forms.Label Label191
        {
            get { return _Label191; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label191 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            get { return _txtReprName; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprName = value; }
        }

        internal virtual System.Windows.Forms.Label Label32
        {
            get { return _Label32; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label32 = value; }
        }

        internal virtual System.Windows.Forms.Label Label190
        {
            get { return _Label190; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label190 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboReturnCode = value; }
        }

        internal virtual System.Windows.Forms.Label Label29
        {
            get { return _Label29; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label29 = value; }
        }

        internal virtual System.Windows.Forms.Label Label166
        {
            get { return _Label166; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label166 = value; }
        }

        internal virtual System.Windows.Forms.Label Label28
        {
            get { return _Label28; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label28 = value; }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            get { return _Label1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = Label1_Click;
                if (_Label1 != null)
                {
                    _Label1.Click -= eventHandler;
                }

                _Label1 = value;
                if (_Label1 != null)
                {
                    _Label1.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFirstName
        {
            get { return _txtFirstName; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtFirstName_MouseEnter;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter -= eventHandler;
                }

                _txtFirstName = value;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label4
        {
            get { return _Label4; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label4 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtMobileNo2
        {
            get { return _txtMobileNo2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMobileNo2 = value; }
        }

        internal virtual System.Windows.Forms.Label Label5
        {
            get { return _Label5; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label5 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDOB
        {
            get { return _mskDOB; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDOB = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtMiddleName
        {
            get { return _txtMiddleName; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtMiddleName_MouseEnter;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter -= eventHandler;
                }

                _txtMiddleName = value;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLastName
        {
            get { return _txtLastName; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtLastName_MouseEnter;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter -= eventHandler;
                }

                _txtLastName = value;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            get { return _Label7; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get { return _cboStatus; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = cboStatus_SelectedIndexChanged;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged -= eventHandler;
                }

                _cboStatus = value;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboResStatus
        {
            get { return _cboResStatus; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = cboResStatus_SelectedIndexChanged;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= eventHandler;
                }

                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label8
        {
            get { return _Label8; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label8 = value; }
        }

        internal virtual System.Windows.Forms.Label Label27
        {
            get { return _Label27; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label27 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get { return _txtPAN; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtPAN = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get { return _mskRetDate; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskRetDate = value; }
        }

        internal virtual System.Windows.Forms.Label Label9
        {
            get { return _Label9; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label9 = value; }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get { return _Label26; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label26 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get { return _txtAddress1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAddress1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get { return _txtReceiptNo; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReceiptNo = value; }
        }

        internal virtual System.Windows.Forms.Label Label10
        {
            get { return _Label10; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label10 = value; }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get { return _Label25; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label25 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress2
        {
            get { return _txtAddress2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAddress2 = value; }
        }
    }
}
