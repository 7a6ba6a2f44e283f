using System.Runtime.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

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
    }
}
