using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprAdvanceTax_MouseDown);
                EventHandler EventHandler1 = new EventHandler(sprAdvanceTax_Enter);
                EventHandler EventHandler2 = new EventHandler(sprAdvanceTax_Leave);
                if (_sprAdvanceTax is object)
                {
                    _sprAdvanceTax.Advance -= AdvanceEventHandler;
                    _sprAdvanceTax.Change -= ChangeEventHandler;
                    _sprAdvanceTax.MouseDown -= MouseEventHandler;
                    _sprAdvanceTax.Enter -= EventHandler1;
                    _sprAdvanceTax.Leave -= EventHandler2;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax is object)
                {
                    _sprAdvanceTax.Advance += AdvanceEventHandler;
                    _sprAdvanceTax.Change += ChangeEventHandler;
                    _sprAdvanceTax.MouseDown += MouseEventHandler;
                    _sprAdvanceTax.Enter += EventHandler1;
                    _sprAdvanceTax.Leave += EventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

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

        private Label _Label278;

        internal virtual Label Label278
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

        private TabPage _TabPage13;

        internal virtual TabPage TabPage13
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

        private ComboBox _cboTR;

        internal virtual ComboBox cboTR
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

        private Label _Label115;

        internal virtual Label Label115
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

        private Label _Label219;

        internal virtual Label Label219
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

        private TextBox _txtTotalTaxRefund;

        internal virtual TextBox txtTotalTaxRefund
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

        private Label _Label221;

        internal virtual Label Label221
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

        private Label _Label218;

        internal virtual Label Label218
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

        private TextBox _txtTxReliefUS90A;

        internal virtual TextBox txtTxReliefUS90A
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

        private TextBox _txtTotTaxOnFSI;

        internal virtual TextBox txtTotTaxOnFSI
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

        private Label _Label114;

        internal virtual Label Label114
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

        private TextBox _txtTotIncDTANotAppl;

        internal virtual TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotIncDTANotAppl_TextChanged);
                TextBox TextBoxVar = _txtTotIncDTANotAppl;
                if (TextBoxVar is object)
                {
                    TextBoxVar.TextChanged -= EventHandler;
                }

                _txtTotIncDTANotAppl = value;
                TextBoxVar = _txtTotIncDTANotAppl;
                if (TextBoxVar is object)
                {
                    TextBoxVar.TextChanged += EventHandler;
                }
            }
        }

        private Label _Label3;

        internal virtual Label Label3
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

        private TextBox _txtTotIncDTAAppl;

        internal virtual TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotIncDTAAppl_TextChanged);
                TextBox TextBoxVar = _txtTotIncDTAAppl;
                if (TextBoxVar is object)
                {
                    TextBoxVar.TextChanged -= EventHandler;
                }

                _txtTotIncDTAAppl = value;
                TextBoxVar = _txtTotIncDTAAppl;
                if (TextBoxVar is object)
                {
                    TextBoxVar.TextChanged += EventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchdTR_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchdTR_KeyUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchdTR_MouseDown);
                if (_sprITR2SchdTR is object)
                {
                    _sprITR2SchdTR.Advance -= AdvanceEventHandler;
                    _sprITR2SchdTR.Change -= ChangeEventHandler;
                    _sprITR2SchdTR.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchdTR.KeyDown -= KeyEventHandler;
                    _sprITR2SchdTR.KeyUp -= KeyEventHandler1;
                    _sprITR2SchdTR.MouseDown -= MouseEventHandler;
                }

                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR is object)
                {
                    _sprITR2SchdTR.Advance += AdvanceEventHandler;
                    _sprITR2SchdTR.Change += ChangeEventHandler;
                    _sprITR2SchdTR.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchdTR.KeyDown += KeyEventHandler;
                    _sprITR2SchdTR.KeyUp += KeyEventHandler1;
                    _sprITR2SchdTR.MouseDown += MouseEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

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

        private Label _Label200;

        internal virtual Label Label200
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

        private Label _Label198;

        internal virtual Label Label198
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

        private TabPage _TabPage18;

        internal virtual TabPage TabPage18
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

        private Label _Label113;

        internal virtual Label Label113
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

        private TabPage _TabPage14;

        internal virtual TabPage TabPage14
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

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler CellClickEventHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprValidation_CellClick);
                if (_sprValidation is object)
                {
                    _sprValidation.CellClick -= CellClickEventHandler;
                }

                _sprValidation = value;
                if (_sprValidation is object)
                {
                    _sprValidation.CellClick += CellClickEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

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

        private Label _Label125;

        internal virtual Label Label125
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

        private Label _Label6;

        internal virtual Label Label6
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

        private TextBox _txtOldCompanyName;

        internal virtual TextBox txtOldCompanyName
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

        private Label _Label279;

        internal virtual Label Label279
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

        private ComboBox _cboCompanyType;

        internal virtual ComboBox cboCompanyType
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

        private Label _Label29;

        internal virtual Label Label29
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

        private ToolTip _ToolTip1;

        internal virtual ToolTip ToolTip1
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

        private Label _Label33;

        internal virtual Label Label33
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

        private FarPoint.Win.Spread.FpSpread _sprHoldingStatus;

        internal virtual FarPoint.Win.Spread.FpSpread sprHoldingStatus
        {
            get
            {
                return _sprHoldingStatus;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprHoldingStatus_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprHoldingStatus_ComboCloseUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprHoldingStatus_MouseDown);
                EventHandler EventHandler1 = new EventHandler(sprHoldingStatus_Leave);
                EventHandler EventHandler2 = new EventHandler(sprHoldingStatus_Enter);
                if (_sprHoldingStatus is object)
                {
                    _sprHoldingStatus.Advance -= AdvanceEventHandler;
                    _sprHoldingStatus.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprHoldingStatus.MouseDown -= MouseEventHandler;
                    _sprHoldingStatus.Leave -= EventHandler1;
                    _sprHoldingStatus.Enter -= EventHandler2;
                }

                _sprHoldingStatus = value;
                if (_sprHoldingStatus is object)
                {
                    _sprHoldingStatus.Advance += AdvanceEventHandler;
                    _sprHoldingStatus.ComboCloseUp += EditorNotifyEventHandler;
                    _sprHoldingStatus.MouseDown += MouseEventHandler;
                    _sprHoldingStatus.Leave += EventHandler1;
                    _sprHoldingStatus.Enter += EventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprHoldingStatus_Sheet1;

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

        private ComboBox _cboHoldingStatus;

        internal virtual ComboBox cboHoldingStatus
        {
            get
            {
                return _cboHoldingStatus;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(cboHoldingStatus_SelectedIndexChanged);
                ComboBox ComboBoxVar = _cboHoldingStatus;
                if (ComboBoxVar is object)
                {
                    ComboBoxVar.SelectedIndexChanged -= EventHandler;
                }

                _cboHoldingStatus = value;
                ComboBoxVar = _cboHoldingStatus;
                if (ComboBoxVar is object)
                {
                    ComboBoxVar.SelectedIndexChanged += EventHandler;
                }
            }
        }

        private Label _Label209;

        internal virtual Label Label209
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

        private TabPage _TabPage29;

        internal virtual TabPage TabPage29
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

        private FarPoint.Win.Spread.FpSpread _sprBusiness;

        internal virtual FarPoint.Win.Spread.FpSpread sprBusiness
        {
            get
            {
                return _sprBusiness;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusiness_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusiness_ComboCloseUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprBusiness_MouseDown);
                EventHandler EventHandler1 = new EventHandler(sprBusiness_Leave);
                EventHandler EventHandler2 = new EventHandler(sprBusiness_Enter);
                if (_sprBusiness is object)
                {
                    _sprBusiness.Advance -= AdvanceEventHandler;
                    _sprBusiness.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprBusiness.MouseDown -= MouseEventHandler;
                    _sprBusiness.Leave -= EventHandler1;
                    _sprBusiness.Enter -= EventHandler2;
                }

                _sprBusiness = value;
                if (_sprBusiness is object)
                {
                    _sprBusiness.Advance += AdvanceEventHandler;
                    _sprBusiness.ComboCloseUp += EditorNotifyEventHandler;
                    _sprBusiness.MouseDown += MouseEventHandler;
                    _sprBusiness.Leave += EventHandler1;
                    _sprBusiness.Enter += EventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBusiness_Sheet1;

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

        private Label _Label228;

        internal virtual Label Label228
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

        private FarPoint.Win.Spread.FpSpread _sprKeyPersons;

        internal virtual FarPoint.Win.Spread.FpSpread sprKeyPersons
        {
            get
            {
                return _sprKeyPersons;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprKeyPersons_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprKeyPersons_MouseDown);
                EventHandler EventHandler1 = new EventHandler(sprKeyPersons_Enter);
                EventHandler EventHandler2 = new EventHandler(sprKeyPersons_Leave);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprKeyPersons_ComboCloseUp);
                if (_sprKeyPersons is object)
                {
                    _sprKeyPersons.Advance -= AdvanceEventHandler;
                    _sprKeyPersons.MouseDown -= MouseEventHandler;
                    _sprKeyPersons.Enter -= EventHandler1;
                    _sprKeyPersons.Leave -= EventHandler2;
                    _sprKeyPersons.ComboCloseUp -= EditorNotifyEventHandler;
                }

                _sprKeyPersons = value;
                if (_sprKeyPersons is object)
                {
                    _sprKeyPersons.Advance += AdvanceEventHandler;
                    _sprKeyPersons.MouseDown += MouseEventHandler;
                    _sprKeyPersons.Enter += EventHandler1;
                    _sprKeyPersons.Leave += EventHandler2;
                    _sprKeyPersons.ComboCloseUp += EditorNotifyEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprKeyPersons_Sheet1;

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

        private Label _Label230;

        internal virtual Label Label230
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

        private FarPoint.Win.Spread.FpSpread _sprShareHolder;

        internal virtual FarPoint.Win.Spread.FpSpread sprShareHolder
        {
            get
            {
                return _sprShareHolder;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprShareHolder_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprShareHolder_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprShareHolder_ComboCloseUp);
                EventHandler EventHandler1 = new EventHandler(sprShareHolder_Leave);
                EventHandler EventHandler2 = new EventHandler(sprShareHolder_Enter);
                if (_sprShareHolder is object)
                {
                    _sprShareHolder.Advance -= AdvanceEventHandler;
                    _sprShareHolder.MouseDown -= MouseEventHandler;
                    _sprShareHolder.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprShareHolder.Leave -= EventHandler1;
                    _sprShareHolder.Enter -= EventHandler2;
                }

                _sprShareHolder = value;
                if (_sprShareHolder is object)
                {
                    _sprShareHolder.Advance += AdvanceEventHandler;
                    _sprShareHolder.MouseDown += MouseEventHandler;
                    _sprShareHolder.ComboCloseUp += EditorNotifyEventHandler;
                    _sprShareHolder.Leave += EventHandler1;
                    _sprShareHolder.Enter += EventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprShareHolder_Sheet1;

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

        private Label _Label238;

        internal virtual Label Label238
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

        private FarPoint.Win.Spread.FpSpread _sprNatureOFCompany;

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

        private FarPoint.Win.Spread.SheetView _sprNatureOFCompany_Sheet1;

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

        private Label _Label240;

        internal virtual Label Label240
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

        private Panel _Panel97;

        internal virtual Panel Panel97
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
