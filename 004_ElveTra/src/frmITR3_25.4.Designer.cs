using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        internal virtual ComboBox cboAccountant
        {
            get { return _cboAccountant; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboAccountant = value; }
        }

        internal virtual Label Label215
        {
            get { return _Label215; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label215 = value; }
        }

        internal virtual Label Label214
        {
            get { return _Label214; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label214 = value; }
        }

        internal virtual Label Label213
        {
            get { return _Label213; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label213 = value; }
        }

        internal virtual Label Label212
        {
            get { return _Label212; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label212 = value; }
        }

        internal virtual Label Label211
        {
            get { return _Label211; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label211 = value; }
        }

        internal virtual MaskedTextBox mskDateofAuditReport1
        {
            get { return _mskDateofAuditReport1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDateofAuditReport1 = value; }
        }

        internal virtual TextBox mskAudFrmPAN
        {
            get { return _mskAudFrmPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskAudFrmPAN = value; }
        }

        internal virtual TextBox txtAuditorNameProprietorshipFirm
        {
            get { return _txtAuditorNameProprietorshipFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditorNameProprietorshipFirm = value; }
        }

        internal virtual TextBox txtAuditorMembershipNo
        {
            get { return _txtAuditorMembershipNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditorMembershipNo = value; }
        }

        internal virtual ComboBox cboAuditSec
        {
            get { return _cboAuditSec; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboAuditSec = value; }
        }

        internal virtual Label Label216
        {
            get { return _Label216; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label216 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
        {
            get { return _sprAuditSec; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprAuditSec_MouseDown);
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance -= advanceHandler;
                    _sprAuditSec.MouseDown -= mouseDownHandler;
                }
                _sprAuditSec = value;
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance += advanceHandler;
                    _sprAuditSec.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
        {
            get { return _sprAuditSec_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprAuditSec_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
        {
            get { return _sprBusinessActivity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusinessActivity_Advance);
                FarPoint.Win.Spread.SubEditorClosedEventHandler subEditorClosedHandler = new FarPoint.Win.Spread.SubEditorClosedEventHandler(sprBusinessActivity_SubEditorClosed);
                FarPoint.Win.Spread.SubEditorOpeningEventHandler subEditorOpeningHandler = new FarPoint.Win.Spread.SubEditorOpeningEventHandler(sprBusinessActivity_SubEditorOpening);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprBusinessActivity_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.Advance -= advanceHandler;
                    _sprBusinessActivity.SubEditorClosed -= subEditorClosedHandler;
                    _sprBusinessActivity.SubEditorOpening -= subEditorOpeningHandler;
                    _sprBusinessActivity.MouseDown -= mouseDownHandler;
                    _sprBusinessActivity.ComboCloseUp -= comboCloseUpHandler;
                }
                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.Advance += advanceHandler;
                    _sprBusinessActivity.SubEditorClosed += subEditorClosedHandler;
                    _sprBusinessActivity.SubEditorOpening += subEditorOpeningHandler;
                    _sprBusinessActivity.MouseDown += mouseDownHandler;
                    _sprBusinessActivity.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
        {
            get { return _sprBusinessActivity_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBusinessActivity_Sheet1 = value; }
        }

        internal virtual Label Label223
        {
            get { return _Label223; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label223 = value; }
        }

        internal virtual TabPage TabPage24
        {
            get { return _TabPage24; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage24 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get { return _sprBalanceSheet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBalanceSheet = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get { return _sprBalanceSheet_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBalanceSheet_Sheet1 = value; }
        }

        internal virtual Label lblBS
        {
            get { return _lblBS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblBS = value; }
        }

        internal virtual TabPage TabPage25
        {
            get { return _TabPage25; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage25 = value; }
        }

        internal virtual Label lblPL
        {
            get { return _lblPL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblPL = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get { return _sprPLAccount_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPLAccount_Sheet1 = value; }
        }

        internal virtual TabPage TabPage26
        {
            get { return _TabPage26; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage26 = value; }
        }

        internal virtual Label Label237
        {
            get { return _Label237; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label237 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOI
        {
            get { return _sprOI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOI = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get { return _sprOI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOI_Sheet1 = value; }
        }

        internal virtual TabPage TabPage27
        {
            get { return _TabPage27; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage27 = value; }
        }

        internal virtual Label Label239
        {
            get { return _Label239; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label239 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get { return _sprGoodsTraded; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprGoodsTraded_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprGoodsTraded_MouseDown);
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance -= advanceHandler;
                    _sprGoodsTraded.MouseDown -= mouseDownHandler;
                }
                _sprGoodsTraded = value;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance += advanceHandler;
                    _sprGoodsTraded.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get { return _sprGoodsTraded_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprGoodsTraded_Sheet1 = value; }
        }

        internal virtual Label Label241
        {
            get { return _Label241; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label241 = value; }
        }

        internal virtual Label Label242
        {
            get { return _Label242; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label242 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
        {
            get { return _sprRawmaterial; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRawmaterial_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprRawmaterial_MouseDown);
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance -= advanceHandler;
                    _sprRawmaterial.MouseDown -= mouseDownHandler;
                }
                _sprRawmaterial = value;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance += advanceHandler;
                    _sprRawmaterial.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get { return _sprRawmaterial_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprRawmaterial_Sheet1 = value; }
        }

        internal virtual Label Label243
        {
            get { return _Label243; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label243 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get { return _sprFinishedProduct; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprFinishedProduct_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprFinishedProduct_MouseDown);
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance -= advanceHandler;
                    _sprFinishedProduct.MouseDown -= mouseDownHandler;
                }
                _sprFinishedProduct = value;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance += advanceHandler;
                    _sprFinishedProduct.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get { return _sprFinishedProduct_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprFinishedProduct_Sheet1 = value; }
        }

        internal virtual Label Label244
        {
            get { return _Label244; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label244 = value; }
        }

        internal virtual Label Label61
        {
            get { return _Label61; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label61 = value; }
        }

        internal virtual Label Label59
        {
            get { return _Label59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label59 = value; }
        }

        internal virtual Label Label60
        {
            get { return _Label60; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label60 = value; }
        }

        internal virtual Label Label58
        {
            get { return _Label58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label58 = value; }
        }

        internal virtual Label Label57
        {
            get { return _Label57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label57 = value; }
        }

        internal virtual Label Label245
        {
            get { return _Label245; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label245 = value; }
        }

        internal virtual Label Label247
        {
            get { return _Label247; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label247 = value; }
        }

        internal virtual Label Label246
        {
            get { return _Label246; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label246 = value; }
        }

        internal virtual Label Label248
        {
            get { return _Label248; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label248 = value; }
        }

        internal virtual TextBox txtBPIncome
        {
            get { return _txtBPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtBPIncome = value; }
        }

        internal virtual Label Label249
        {
            get { return _Label249; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label249 = value; }
        }

        internal virtual Label Label251
        {
            get { return _Label251; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label251 = value; }
        }

        internal virtual Label Label250
        {
            get { return _Label250; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label250 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get { return _sprValidation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprValidation_CellClick);
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= cellClickHandler;
                }
                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += cellClickHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get { return _sprValidation_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprValidation_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB
        {
            get { return _sprSch80IB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSch80IB = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1
        {
            get { return _sprSch80IB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSch80IB_Sheet1 = value; }
        }

        internal virtual TabPage TabPage28
        {
            get { return _TabPage28; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage28 = value; }
        }

        internal virtual Label Label263
        {
            get { return _Label263; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label263 = value; }
        }

        internal virtual Label Label264
        {
            get { return _Label264; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label264 = value; }
        }

        internal virtual TabPage TabPage23
        {
            get { return _TabPage23; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage23 = value; }
        }

        internal virtual Label Label265
        {
            get { return _Label265; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label265 = value; }
        }
    }
}
