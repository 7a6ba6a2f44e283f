using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        global::System.Windows.Forms.Label _Label428;
        internal virtual global::System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }

        global::System.Windows.Forms.MaskedTextBox _mskDateofBusCommencement;
        internal virtual global::System.Windows.Forms.MaskedTextBox mskDateofBusCommencement
        {
            get
            {
                return _mskDateofBusCommencement;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateofBusCommencement = value;
            }
        }

        global::System.Windows.Forms.Label _Label431;
        internal virtual global::System.Windows.Forms.Label Label431
        {
            get
            {
                return _Label431;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label431 = value;
            }
        }

        global::FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCGDeduction54EC_Change = new global::FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54EC_Change);
                var withEventsField__sprCGDeduction54EC_MouseDown = new global::System.Windows.Forms.MouseEventHandler(sprCGDeduction54EC_MouseDown);
                var withEventsField__sprCGDeduction54EC_Advance = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54EC_Advance);
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change -= withEventsField__sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.MouseDown -= withEventsField__sprCGDeduction54EC_MouseDown;
                    _sprCGDeduction54EC.Advance -= withEventsField__sprCGDeduction54EC_Advance;
                }

                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change += withEventsField__sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.MouseDown += withEventsField__sprCGDeduction54EC_MouseDown;
                    _sprCGDeduction54EC.Advance += withEventsField__sprCGDeduction54EC_Advance;
                }
            }
        }

        global::FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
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

        global::System.Windows.Forms.Label _Label430;
        internal virtual global::System.Windows.Forms.Label Label430
        {
            get
            {
                return _Label430;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label430 = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtTotalDeduction54EC;

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalDeduction54EC_TextChanged = new global::System.EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged -= withEventsField__txtTotalDeduction54EC_TextChanged;
                }

                _txtTotalDeduction54EC = value;
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged += withEventsField__txtTotalDeduction54EC_TextChanged;
                }
            }
        }

        global::System.Windows.Forms.Label _Label387;
        internal virtual global::System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtNetAgriIncRelateToRule7;

        internal virtual global::System.Windows.Forms.TextBox txtNetAgriIncRelateToRule7
        {
            get
            {
                return _txtNetAgriIncRelateToRule7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtNetAgriIncRelateToRule7_TextChanged = new global::System.EventHandler(txtExpenditureIncome_TextChanged);
                if (_txtNetAgriIncRelateToRule7 != null)
                {
                    _txtNetAgriIncRelateToRule7.TextChanged -= withEventsField__txtNetAgriIncRelateToRule7_TextChanged;
                }

                _txtNetAgriIncRelateToRule7 = value;
                if (_txtNetAgriIncRelateToRule7 != null)
                {
                    _txtNetAgriIncRelateToRule7.TextChanged += withEventsField__txtNetAgriIncRelateToRule7_TextChanged;
                }
            }
        }

        global::System.Windows.Forms.Label _Label23;
        internal virtual global::System.Windows.Forms.Label Label23
        {
            get
            {
                return _Label23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        global::System.Windows.Forms.Label _Label131;
        internal virtual global::System.Windows.Forms.Label Label131
        {
            get
            {
                return _Label131;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        global::System.Windows.Forms.Label _lbl44AESal;
        internal virtual global::System.Windows.Forms.Label lbl44AESal
        {
            get
            {
                return _lbl44AESal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl44AESal = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtSalRemrtnToPartnerFirm;
        internal virtual global::System.Windows.Forms.TextBox txtSalRemrtnToPartnerFirm
        {
            get
            {
                return _txtSalRemrtnToPartnerFirm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSalRemrtnToPartnerFirm = value;
            }
        }

        global::System.Windows.Forms.ComboBox _cboCapacity;
        internal virtual global::System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        global::System.Windows.Forms.TabPage _TabPage29;
        internal virtual global::System.Windows.Forms.TabPage TabPage29
        {
            get
            {
                return _TabPage29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        global::System.Windows.Forms.TabPage _TabPage30;
        internal virtual global::System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        global::FarPoint.Win.Spread.FpSpread _sprCG115AD;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCG115AD_Change = new global::FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                var withEventsField__sprCG115AD_EditChange = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                var withEventsField__sprCG115AD_Advance = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                var withEventsField__sprCG115AD_MouseDown = new global::System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= withEventsField__sprCG115AD_Change;
                    _sprCG115AD.EditChange -= withEventsField__sprCG115AD_EditChange;
                    _sprCG115AD.Advance -= withEventsField__sprCG115AD_Advance;
                    _sprCG115AD.MouseDown -= withEventsField__sprCG115AD_MouseDown;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += withEventsField__sprCG115AD_Change;
                    _sprCG115AD.EditChange += withEventsField__sprCG115AD_EditChange;
                    _sprCG115AD.Advance += withEventsField__sprCG115AD_Advance;
                    _sprCG115AD.MouseDown += withEventsField__sprCG115AD_MouseDown;
                }
            }
        }

        global::FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        global::FarPoint.Win.Spread.FpSpread _sprCG112A;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCG112A_Advance = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                var withEventsField__sprCG112A_Change = new global::FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                var withEventsField__sprCG112A_EditChange = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                var withEventsField__sprCG112A_MouseDown = new global::System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= withEventsField__sprCG112A_Advance;
                    _sprCG112A.Change -= withEventsField__sprCG112A_Change;
                    _sprCG112A.EditChange -= withEventsField__sprCG112A_EditChange;
                    _sprCG112A.MouseDown -= withEventsField__sprCG112A_MouseDown;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += withEventsField__sprCG112A_Advance;
                    _sprCG112A.Change += withEventsField__sprCG112A_Change;
                    _sprCG112A.EditChange += withEventsField__sprCG112A_EditChange;
                    _sprCG112A.MouseDown += withEventsField__sprCG112A_MouseDown;
                }
            }
        }

        global::FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        global::System.Windows.Forms.Label _Label195;
        internal virtual global::System.Windows.Forms.Label Label195
        {
            get
            {
                return _Label195;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }

        global::System.Windows.Forms.Label _Label434;
        internal virtual global::System.Windows.Forms.Label Label434
        {
            get
            {
                return _Label434;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label434 = value;
            }
        }

        global::System.Windows.Forms.ContextMenuStrip _ContextMenuStrip2;
        internal virtual global::System.Windows.Forms.ContextMenuStrip ContextMenuStrip2
        {
            get
            {
                return _ContextMenuStrip2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ContextMenuStrip2 = value;
            }
        }

        global::System.Windows.Forms.ToolStripMenuItem _DeleteRowToolStripMenuItem;

        internal virtual global::System.Windows.Forms.ToolStripMenuItem DeleteRowToolStripMenuItem
        {
            get
            {
                return _DeleteRowToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__DeleteRowToolStripMenuItem_Click = new global::System.EventHandler(DeleteRowToolStripMenuItem_Click);
                if (_DeleteRowToolStripMenuItem != null)
                {
                    _DeleteRowToolStripMenuItem.Click -= withEventsField__DeleteRowToolStripMenuItem_Click;
                }

                _DeleteRowToolStripMenuItem = value;
                if (_DeleteRowToolStripMenuItem != null)
                {
                    _DeleteRowToolStripMenuItem.Click += withEventsField__DeleteRowToolStripMenuItem_Click;
                }
            }
        }

        global::System.Windows.Forms.Label _Label115;
        internal virtual global::System.Windows.Forms.Label Label115
        {
            get
            {
                return _Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        global::System.Windows.Forms.Label _Label435;
        internal virtual global::System.Windows.Forms.Label Label435
        {
            get
            {
                return _Label435;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label435 = value;
            }
        }

        global::System.Windows.Forms.ComboBox _cboAgrOFAllPayMade;
        internal virtual global::System.Windows.Forms.ComboBox cboAgrOFAllPayMade
        {
            get
            {
                return _cboAgrOFAllPayMade;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllPayMade = value;
            }
        }

        global::System.Windows.Forms.ComboBox _cboAgrOFAllAmtsRcvd;
        internal virtual global::System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
        {
            get
            {
                return _cboAgrOFAllAmtsRcvd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllAmtsRcvd = value;
            }
        }

        global::System.Windows.Forms.ComboBox _cboTotalSalesExcOneCr;
        internal virtual global::System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
        {
            get
            {
                return _cboTotalSalesExcOneCr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTotalSalesExcOneCr = value;
            }
        }

        global::System.Windows.Forms.ComboBox _cboIncDclrdUs;
        internal virtual global::System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIncDclrdUs = value;
            }
        }

        global::System.Windows.Forms.Label _Label436;
        internal virtual global::System.Windows.Forms.Label Label436
        {
            get
            {
                return _Label436;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label436 = value;
            }
        }

        global::System.Windows.Forms.Label _Label437;
        internal virtual global::System.Windows.Forms.Label Label437
        {
            get
            {
                return _Label437;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label437 = value;
            }
        }

        global::System.Windows.Forms.Label _Label438;
        internal virtual global::System.Windows.Forms.Label Label438
        {
            get
            {
                return _Label438;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label438 = value;
            }
        }

        global::System.Windows.Forms.Label _Label439;
        internal virtual global::System.Windows.Forms.Label Label439
        {
            get
            {
                return _Label439;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label439 = value;
            }
        }

        global::System.Windows.Forms.CheckBox _chkAccountAuditFlag;
        internal virtual global::System.Windows.Forms.CheckBox chkAccountAuditFlag
        {
            get
            {
                return _chkAccountAuditFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkAccountAuditFlag = value;
            }
        }

        global::System.Windows.Forms.Label _Label394;
        internal virtual global::System.Windows.Forms.Label Label394
        {
            get
            {
                return _Label394;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label394 = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtFMV112A;
        internal virtual global::System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV112A = value;
            }
        }

        global::System.Windows.Forms.Label _Label399;
        internal virtual global::System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }

        global::System.Windows.Forms.Label _Label400;
        internal virtual global::System.Windows.Forms.Label Label400
        {
            get
            {
                return _Label400;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label400 = value;
            }
        }

        global::System.Windows.Forms.Label _Label440;
        internal virtual global::System.Windows.Forms.Label Label440
        {
            get
            {
                return _Label440;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label440 = value;
            }
        }

        global::System.Windows.Forms.Label _Label441;
        internal virtual global::System.Windows.Forms.Label Label441
        {
            get
            {
                return _Label441;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label441 = value;
            }
        }

        global::System.Windows.Forms.Label _Label442;
        internal virtual global::System.Windows.Forms.Label Label442
        {
            get
            {
                return _Label442;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label442 = value;
            }
        }

        global::System.Windows.Forms.Label _Label443;
        internal virtual global::System.Windows.Forms.Label Label443
        {
            get
            {
                return _Label443;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label443 = value;
            }
        }

        global::System.Windows.Forms.Label _Label444;
        internal virtual global::System.Windows.Forms.Label Label444
        {
            get
            {
                return _Label444;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label444 = value;
            }
        }

        global::System.Windows.Forms.Label _Label445;
        internal virtual global::System.Windows.Forms.Label Label445
        {
            get
            {
                return _Label445;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label445 = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtBalance112A;
        internal virtual global::System.Windows.Forms.TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtCostAcqWithoutIndx112A;
        internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtAcquisitionCost112A;
        internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2112A;
        internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtFairMktValueCapAst112A;
        internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtExpExclCnctTransfer112A;
        internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtDeductions112A;
        internal virtual global::System.Windows.Forms.TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtSaleValue112A;
        internal virtual global::System.Windows.Forms.TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }

        global::System.Windows.Forms.Label _Label217;
        internal virtual global::System.Windows.Forms.Label Label217
        {
            get
            {
                return _Label217;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }

        global::System.Windows.Forms.Label _Label255;
        internal virtual global::System.Windows.Forms.Label Label255
        {
            get
            {
                return _Label255;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label255 = value;
            }
        }

        global::System.Windows.Forms.Label _Label257;
        internal virtual global::System.Windows.Forms.Label Label257
        {
            get
            {
                return _Label257;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label257 = value;
            }
        }

        global::System.Windows.Forms.Label _Label262;
        internal virtual global::System.Windows.Forms.Label Label262
        {
            get
            {
                return _Label262;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label262 = value;
            }
        }

        global::System.Windows.Forms.Label _Label363;
        internal virtual global::System.Windows.Forms.Label Label363
        {
            get
            {
                return _Label363;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label363 = value;
            }
        }

        global::System.Windows.Forms.Label _Label389;
        internal virtual global::System.Windows.Forms.Label Label389
        {
            get
            {
                return _Label389;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        global::System.Windows.Forms.Label _Label393;
        internal virtual global::System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }

        global::System.Windows.Forms.Label _Label414;
        internal virtual global::System.Windows.Forms.Label Label414
        {
            get
            {
                return _Label414;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label414 = value;
            }
        }

        global::System.Windows.Forms.Label _Label432;
        internal virtual global::System.Windows.Forms.Label Label432
        {
            get
            {
                return _Label432;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label432 = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtBalance115AD;
        internal virtual global::System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance115AD = value;
            }
        }

        global::System.Windows.Forms.TextBox _txtCostAcqWithoutIndx115AD;
        internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }
    }
}
