using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra {
    public partial class frmITR7U_24 : System.Windows.Forms.Form {
        private System.Windows.Forms.TextBox _txtTaxPayableOnTotalIncome;
        private FarPoint.Win.Spread.FpSpread _sprAmtAccumulatedDetail;
        private System.Windows.Forms.TextBox _txtHousePropIncome;
        private FarPoint.Win.Spread.FpSpread _sprSchLNamePY;
        private FarPoint.Win.Spread.FpSpread _sprSchLAuthorName;
        private FarPoint.Win.Spread.FpSpread _sprSchLRelativesName;
        private FarPoint.Win.Spread.FpSpread _sprSchLContribution;
        private FarPoint.Win.Spread.FpSpread _sprSchET;

        internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome {
            get {
                return _txtTaxPayableOnTotalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler textChangedHandler = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                if (_txtTaxPayableOnTotalIncome != null) {
                    _txtTaxPayableOnTotalIncome.TextChanged -= textChangedHandler;
                }
                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null) {
                    _txtTaxPayableOnTotalIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label408 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label409 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprAmtAccumulatedDetail {
            get {
                return _sprAmtAccumulatedDetail;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAmtAccumulatedDetail_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprAmtAccumulatedDetail_Change);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprAmtAccumulatedDetail_MouseDown);
                EventHandler enterHandler = new EventHandler(sprAmtAccumulatedDetail_Enter);
                EventHandler leaveHandler = new EventHandler(sprAmtAccumulatedDetail_Leave);
                FarPoint.Win.Spread.FpSpread spread = _sprAmtAccumulatedDetail;
                if (spread != null) {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprAmtAccumulatedDetail = value;
                spread = _sprAmtAccumulatedDetail;
                if (spread != null) {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label529 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label537 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TextBox txtHousePropIncome {
            get {
                return _txtHousePropIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler textChangedHandler = new EventHandler(txtHousePropIncome_TextChanged);
                if (_txtHousePropIncome != null) {
                    _txtHousePropIncome.TextChanged -= textChangedHandler;
                }
                _txtHousePropIncome = value;
                if (_txtHousePropIncome != null) {
                    _txtHousePropIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage10 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label518 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label517 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLNamePY {
            get {
                return _sprSchLNamePY;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchLNamePY_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprSchLNamePY_MouseDown);
                EventHandler enterHandler = new EventHandler(sprSchLNamePY_Enter);
                EventHandler leaveHandler = new EventHandler(sprSchLNamePY_Leave);
                FarPoint.Win.Spread.FpSpread spread = _sprSchLNamePY;
                if (spread != null) {
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprSchLNamePY = value;
                spread = _sprSchLNamePY;
                if (spread != null) {
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchLNamePY_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label519 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLAuthorName {
            get {
                return _sprSchLAuthorName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchLAuthorName_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprSchLAuthorName_MouseDown);
                EventHandler enterHandler = new EventHandler(sprSchLAuthorName_Enter);
                EventHandler leaveHandler = new EventHandler(sprSchLAuthorName_Leave);
                FarPoint.Win.Spread.FpSpread spread = _sprSchLAuthorName;
                if (spread != null) {
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprSchLAuthorName = value;
                spread = _sprSchLAuthorName;
                if (spread != null) {
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchLAuthorName_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLRelativesName {
            get {
                return _sprSchLRelativesName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchLRelativesName_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprSchLRelativesName_MouseDown);
                EventHandler enterHandler = new EventHandler(sprSchLRelativesName_Enter);
                EventHandler leaveHandler = new EventHandler(sprSchLRelativesName_Leave);
                FarPoint.Win.Spread.FpSpread spread = _sprSchLRelativesName;
                if (spread != null) {
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprSchLRelativesName = value;
                spread = _sprSchLRelativesName;
                if (spread != null) {
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchLRelativesName_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label521 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLContribution {
            get {
                return _sprSchLContribution;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchLContribution_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprSchLContribution_MouseDown);
                EventHandler enterHandler = new EventHandler(sprSchLContribution_Enter);
                EventHandler leaveHandler = new EventHandler(sprSchLContribution_Leave);
                FarPoint.Win.Spread.FpSpread spread = _sprSchLContribution;
                if (spread != null) {
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprSchLContribution = value;
                spread = _sprSchLContribution;
                if (spread != null) {
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchLContribution_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label520 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TabPage TabPage11 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label522 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLA { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.SheetView sprSchLA_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label523 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchET {
            get {
                return _sprSchET;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchET_Change);
                if (_sprSchET != null) {
                    _sprSchET.Change -= changeHandler;
                }
                _sprSchET = value;
                if (_sprSchET != null) {
                    _sprSchET.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchET_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label524 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label525 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label526 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label527 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label528 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label530 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label531 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label532 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label533 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Button Button2 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label534 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread3 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.SheetView SheetView3 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.GroupBox GroupBox3 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread4 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual FarPoint.Win.Spread.SheetView SheetView4 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TabPage TabPage9 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label68 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox ComboBox6 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label76 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox ComboBox7 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label77 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label78 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label432 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label433 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label434 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label435 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label436 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label437 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label438 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.Label Label439 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }
    }
}
