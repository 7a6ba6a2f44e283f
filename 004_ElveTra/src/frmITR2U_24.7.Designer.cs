using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
        {
            get
            {
                return _sprCGDeduction54_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54_Sheet1 = value;
            }
        }

        internal virtual Label Label309
        {
            get
            {
                return _Label309;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label309 = value;
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54
        {
            get
            {
                return _txtTotalDeduction54;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54_TextChanged;
                TextBox txtTotalDeduction = _txtTotalDeduction54;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged -= value2;
                }

                _txtTotalDeduction54 = value;
                txtTotalDeduction = _txtTotalDeduction54;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label311
        {
            get
            {
                return _Label311;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label311 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
        {
            get
            {
                return _sprCGDeduction54B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCGDeduction54B_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCGDeduction54B_Change;
                MouseEventHandler value4 = sprCGDeduction54B_MouseDown;
                FarPoint.Win.Spread.FpSpread spread = _sprCGDeduction54B;
                if ((object)spread != null)
                {
                    spread.Advance -= value2;
                    spread.Change -= value3;
                    spread.MouseDown -= value4;
                }

                _sprCGDeduction54B = value;
                spread = _sprCGDeduction54B;
                if ((object)spread != null)
                {
                    spread.Advance += value2;
                    spread.Change += value3;
                    spread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
        {
            get
            {
                return _sprCGDeduction54B_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54B_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54B
        {
            get
            {
                return _txtTotalDeduction54B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54_TextChanged;
                TextBox txtTotalDeduction = _txtTotalDeduction54B;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged -= value2;
                }

                _txtTotalDeduction54B = value;
                txtTotalDeduction = _txtTotalDeduction54B;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCGDeduction54EC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCGDeduction54EC_Change;
                FarPoint.Win.Spread.FpSpread spread = _sprCGDeduction54EC;
                if ((object)spread != null)
                {
                    spread.Advance -= value2;
                    spread.Change -= value3;
                }

                _sprCGDeduction54EC = value;
                spread = _sprCGDeduction54EC;
                if ((object)spread != null)
                {
                    spread.Advance += value2;
                    spread.Change += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual Label Label313
        {
            get
            {
                return _Label313;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label313 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54_TextChanged;
                TextBox txtTotalDeduction = _txtTotalDeduction54EC;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged -= value2;
                }

                _txtTotalDeduction54EC = value;
                txtTotalDeduction = _txtTotalDeduction54EC;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
        {
            get
            {
                return _sprCGDeduction54F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCGDeduction54F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCGDeduction54F_Change;
                MouseEventHandler value4 = sprCGDeduction54F_MouseDown;
                FarPoint.Win.Spread.FpSpread spread = _sprCGDeduction54F;
                if ((object)spread != null)
                {
                    spread.Advance -= value2;
                    spread.Change -= value3;
                    spread.MouseDown -= value4;
                }

                _sprCGDeduction54F = value;
                spread = _sprCGDeduction54F;
                if ((object)spread != null)
                {
                    spread.Advance += value2;
                    spread.Change += value3;
                    spread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
        {
            get
            {
                return _sprCGDeduction54F_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54F_Sheet1 = value;
            }
        }

        internal virtual Label Label317
        {
            get
            {
                return _Label317;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label317 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54F
        {
            get
            {
                return _txtTotalDeduction54F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54_TextChanged;
                TextBox txtTotalDeduction = _txtTotalDeduction54F;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged -= value2;
                }

                _txtTotalDeduction54F = value;
                txtTotalDeduction = _txtTotalDeduction54F;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label321
        {
            get
            {
                return _Label321;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label321 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
        {
            get
            {
                return _sprCGDeduction115F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCGDeduction115F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCGDeduction115F_Change;
                MouseEventHandler value4 = sprCGDeduction115F_MouseDown;
                FarPoint.Win.Spread.FpSpread spread = _sprCGDeduction115F;
                if ((object)spread != null)
                {
                    spread.Advance -= value2;
                    spread.Change -= value3;
                    spread.MouseDown -= value4;
                }

                _sprCGDeduction115F = value;
                spread = _sprCGDeduction115F;
                if ((object)spread != null)
                {
                    spread.Advance += value2;
                    spread.Change += value3;
                    spread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
        {
            get
            {
                return _sprCGDeduction115F_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction115F_Sheet1 = value;
            }
        }

        internal virtual Label Label323
        {
            get
            {
                return _Label323;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label323 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction115F
        {
            get
            {
                return _txtTotalDeduction115F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54_TextChanged;
                TextBox txtTotalDeduction = _txtTotalDeduction115F;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged -= value2;
                }

                _txtTotalDeduction115F = value;
                txtTotalDeduction = _txtTotalDeduction115F;
                if (txtTotalDeduction != null)
                {
                    txtTotalDeduction.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label327
        {
            get
            {
                return _Label327;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label327 = value;
            }
        }

        internal virtual Label Label326
        {
            get
            {
                return _Label326;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label326 = value;
            }
        }

        internal virtual Label Label325
        {
            get
            {
                return _Label325;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label325 = value;
            }
        }

        internal virtual Label Label324
        {
            get
            {
                return _Label324;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label324 = value;
            }
        }

        internal virtual Label Label331
        {
            get
            {
                return _Label331;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label331 = value;
            }
        }

        internal virtual TextBox txt80CCD1BAllowable
        {
            get
            {
                return _txt80CCD1BAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80CCD1BAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD1BAllowable = value;
                text = _txt80CCD1BAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80CCD1BAmt
        {
            get
            {
                return _txt80CCD1BAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80CCD1BAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD1BAmt = value;
                text = _txt80CCD1BAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label330
        {
            get
            {
                return _Label330;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label330 = value;
            }
        }

        internal virtual TextBox txt80CCD1EmployeeAllowable
        {
            get
            {
                return _txt80CCD1EmployeeAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80CCD1EmployeeAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD1EmployeeAllowable = value;
                text = _txt80CCD1EmployeeAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80CCD1EmployeeAmt
        {
            get
            {
                return _txt80CCD1EmployeeAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80CCD1EmployeeAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD1EmployeeAmt = value;
                text = _txt80CCD1EmployeeAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label329
        {
            get
            {
                return _Label329;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        internal virtual TextBox txt80CCCAllowable
        {
            get
            {
                return _txt80CCCAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80CCCAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCCAllowable = value;
                text = _txt80CCCAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80CCCAmt
        {
            get
            {
                return _txt80CCCAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80CCCAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCCAmt = value;
                text = _txt80CCCAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label328
        {
            get
            {
                return _Label328;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label328 = value;
            }
        }

        internal virtual TextBox txt80CAllowable
        {
            get
            {
                return _txt80CAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80CAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CAllowable = value;
                text = _txt80CAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80CAmt
        {
            get
            {
                return _txt80CAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80CAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CAmt = value;
                text = _txt80CAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label333
        {
            get
            {
                return _Label333;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label333 = value;
            }
        }

        internal virtual TextBox txt80CCD2EmployerAllowable
        {
            get
            {
                return _txt80CCD2EmployerAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80CCD2EmployerAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD2EmployerAllowable = value;
                text = _txt80CCD2EmployerAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80CCD2EmployerAmt
        {
            get
            {
                return _txt80CCD2EmployerAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80CCD2EmployerAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80CCD2EmployerAmt = value;
                text = _txt80CCD2EmployerAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80DAllowable
        {
            get
            {
                return _txt80DAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80DAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80DAllowable = value;
                text = _txt80DAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80DAmt
        {
            get
            {
                return _txt80DAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80DAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80DAmt = value;
                text = _txt80DAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80DDAllowable
        {
            get
            {
                return _txt80DDAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80DDAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80DDAllowable = value;
                text = _txt80DDAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80DDAmt
        {
            get
            {
                return _txt80DDAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80DDAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80DDAmt = value;
                text = _txt80DDAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual ComboBox cbo80DDType
        {
            get
            {
                return _cbo80DDType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo80DDType = value;
            }
        }

        internal virtual Label Label337
        {
            get
            {
                return _Label337;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label337 = value;
            }
        }

        internal virtual TextBox txt80EAllowable
        {
            get
            {
                return _txt80EAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAllowable_TextChanged;
                TextBox text = _txt80EAllowable;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80EAllowable = value;
                text = _txt80EAllowable;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txt80EAmt
        {
            get
            {
                return _txt80EAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txt80CAmt_TextChanged;
                TextBox text = _txt80EAmt;
                if (text != null)
                {
                    text.TextChanged -= value2;
                }

                _txt80EAmt = value;
                text = _txt80EAmt;
                if (text != null)
                {
                    text.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label339
        {
            get
            {
                return _Label339;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label339 = value;
            }
        }
    }
}
