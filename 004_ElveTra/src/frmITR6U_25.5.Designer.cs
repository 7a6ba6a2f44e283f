namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change -= sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown -= sprAdvanceTax_MouseDown;
                    _sprAdvanceTax.Enter -= sprAdvanceTax_Enter;
                    _sprAdvanceTax.Leave -= sprAdvanceTax_Leave;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change += sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown += sprAdvanceTax_MouseDown;
                    _sprAdvanceTax.Enter += sprAdvanceTax_Enter;
                    _sprAdvanceTax.Leave += sprAdvanceTax_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label278
        {
            get
            {
                return _Label278;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label278 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get
            {
                return _Label115;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label219
        {
            get
            {
                return _Label219;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label221
        {
            get
            {
                return _Label221;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label218
        {
            get
            {
                return _Label218;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get
            {
                return _Label114;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged -= txtTotIncDTANotAppl_TextChanged;
                }

                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged += txtTotIncDTANotAppl_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged -= txtTotIncDTAAppl_TextChanged;
                }

                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged += txtTotIncDTAAppl_TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance -= sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.Change -= sprITR2SchdTR_Change;
                    _sprITR2SchdTR.ComboCloseUp -= sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown -= sprITR2SchdTR_KeyDown;
                    _sprITR2SchdTR.KeyUp -= sprITR2SchdTR_KeyUp;
                    _sprITR2SchdTR.MouseDown -= sprITR2SchdTR_MouseDown;
                }

                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance += sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.Change += sprITR2SchdTR_Change;
                    _sprITR2SchdTR.ComboCloseUp += sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown += sprITR2SchdTR_KeyDown;
                    _sprITR2SchdTR.KeyUp += sprITR2SchdTR_KeyUp;
                    _sprITR2SchdTR.MouseDown += sprITR2SchdTR_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label200
        {
            get
            {
                return _Label200;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label198
        {
            get
            {
                return _Label198;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= sprValidation_CellClick;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += sprValidation_CellClick;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOldCompanyName
        {
            get
            {
                return _txtOldCompanyName;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOldCompanyName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label279
        {
            get
            {
                return _Label279;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboCompanyType
        {
            get
            {
                return _cboCompanyType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCompanyType = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label29
        {
            get
            {
                return _Label29;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual System.Windows.Forms.ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label33
        {
            get
            {
                return _Label33;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label33 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHoldingStatus
        {
            get
            {
                return _sprHoldingStatus;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprHoldingStatus != null)
                {
                    _sprHoldingStatus.Advance -= sprHoldingStatus_Advance;
                    _sprHoldingStatus.ComboCloseUp -= sprHoldingStatus_ComboCloseUp;
                    _sprHoldingStatus.MouseDown -= sprHoldingStatus_MouseDown;
                    _sprHoldingStatus.Leave -= sprHoldingStatus_Leave;
                    _sprHoldingStatus.Enter -= sprHoldingStatus_Enter;
                }

                _sprHoldingStatus = value;
                if (_sprHoldingStatus != null)
                {
                    _sprHoldingStatus.Advance += sprHoldingStatus_Advance;
                    _sprHoldingStatus.ComboCloseUp += sprHoldingStatus_ComboCloseUp;
                    _sprHoldingStatus.MouseDown += sprHoldingStatus_MouseDown;
                    _sprHoldingStatus.Leave += sprHoldingStatus_Leave;
                    _sprHoldingStatus.Enter += sprHoldingStatus_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHoldingStatus_Sheet1
        {
            get
            {
                return _sprHoldingStatus_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHoldingStatus_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboHoldingStatus
        {
            get
            {
                return _cboHoldingStatus;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboHoldingStatus != null)
                {
                    _cboHoldingStatus.SelectedIndexChanged -= cboHoldingStatus_SelectedIndexChanged;
                }

                _cboHoldingStatus = value;
                if (_cboHoldingStatus != null)
                {
                    _cboHoldingStatus.SelectedIndexChanged += cboHoldingStatus_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label209
        {
            get
            {
                return _Label209;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label209 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage29
        {
            get
            {
                return _TabPage29;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBusiness
        {
            get
            {
                return _sprBusiness;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprBusiness != null)
                {
                    _sprBusiness.Advance -= sprBusiness_Advance;
                    _sprBusiness.ComboCloseUp -= sprBusiness_ComboCloseUp;
                    _sprBusiness.MouseDown -= sprBusiness_MouseDown;
                    _sprBusiness.Leave -= sprBusiness_Leave;
                    _sprBusiness.Enter -= sprBusiness_Enter;
                }

                _sprBusiness = value;
                if (_sprBusiness != null)
                {
                    _sprBusiness.Advance += sprBusiness_Advance;
                    _sprBusiness.ComboCloseUp += sprBusiness_ComboCloseUp;
                    _sprBusiness.MouseDown += sprBusiness_MouseDown;
                    _sprBusiness.Leave += sprBusiness_Leave;
                    _sprBusiness.Enter += sprBusiness_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBusiness_Sheet1
        {
            get
            {
                return _sprBusiness_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBusiness_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label228
        {
            get
            {
                return _Label228;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label228 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprKeyPersons
        {
            get
            {
                return _sprKeyPersons;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprKeyPersons != null)
                {
                    _sprKeyPersons.Advance -= sprKeyPersons_Advance;
                    _sprKeyPersons.MouseDown -= sprKeyPersons_MouseDown;
                    _sprKeyPersons.Enter -= sprKeyPersons_Enter;
                    _sprKeyPersons.Leave -= sprKeyPersons_Leave;
                    _sprKeyPersons.ComboCloseUp -= sprKeyPersons_ComboCloseUp;
                }

                _sprKeyPersons = value;
                if (_sprKeyPersons != null)
                {
                    _sprKeyPersons.Advance += sprKeyPersons_Advance;
                    _sprKeyPersons.MouseDown += sprKeyPersons_MouseDown;
                    _sprKeyPersons.Enter += sprKeyPersons_Enter;
                    _sprKeyPersons.Leave += sprKeyPersons_Leave;
                    _sprKeyPersons.ComboCloseUp += sprKeyPersons_ComboCloseUp;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprKeyPersons_Sheet1
        {
            get
            {
                return _sprKeyPersons_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprKeyPersons_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label230
        {
            get
            {
                return _Label230;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label230 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprShareHolder
        {
            get
            {
                return _sprShareHolder;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprShareHolder != null)
                {
                    _sprShareHolder.Advance -= sprShareHolder_Advance;
                    _sprShareHolder.MouseDown -= sprShareHolder_MouseDown;
                    _sprShareHolder.ComboCloseUp -= sprShareHolder_ComboCloseUp;
                    _sprShareHolder.Leave -= sprShareHolder_Leave;
                    _sprShareHolder.Enter -= sprShareHolder_Enter;
                }

                _sprShareHolder = value;
                if (_sprShareHolder != null)
                {
                    _sprShareHolder.Advance += sprShareHolder_Advance;
                    _sprShareHolder.MouseDown += sprShareHolder_MouseDown;
                    _sprShareHolder.ComboCloseUp += sprShareHolder_ComboCloseUp;
                    _sprShareHolder.Leave += sprShareHolder_Leave;
                    _sprShareHolder.Enter += sprShareHolder_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprShareHolder_Sheet1
        {
            get
            {
                return _sprShareHolder_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprShareHolder_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label238
        {
            get
            {
                return _Label238;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label238 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprNatureOFCompany
        {
            get
            {
                return _sprNatureOFCompany;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprNatureOFCompany = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprNatureOFCompany_Sheet1
        {
            get
            {
                return _sprNatureOFCompany_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprNatureOFCompany_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label240
        {
            get
            {
                return _Label240;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label240 = value;
            }
        }

        internal virtual System.Windows.Forms.Panel Panel97
        {
            get
            {
                return _Panel97;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel97 = value;
            }
        }
    }
}
