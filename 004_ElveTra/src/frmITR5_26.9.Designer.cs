using System;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("DeleteRowToolStripMenuItem")]
        private System.Windows.Forms.ToolStripMenuItem _DeleteRowToolStripMenuItem;
        internal virtual System.Windows.Forms.ToolStripMenuItem DeleteRowToolStripMenuItem
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _DeleteRowToolStripMenuItem; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = DeleteRowToolStripMenuItem_Click;
                var withBlock =  _DeleteRowToolStripMenuItem;
                if (withBlock != null)
                {
                    withBlock.Click -= eventHandler;
                }
                _DeleteRowToolStripMenuItem = value;
                withBlock =  _DeleteRowToolStripMenuItem;
                if (withBlock != null)
                {
                    withBlock.Click += eventHandler;
                }
            }
        }




        [System.Runtime.CompilerServices.AccessedThroughProperty("Label115")]
        private System.Windows.Forms.Label _Label115;

        internal virtual System.Windows.Forms.Label Label115
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label115; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label115 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label435")]
        private System.Windows.Forms.Label _Label435;

        internal virtual System.Windows.Forms.Label Label435
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label435; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label435 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboAgrOFAllPayMade")]
        private System.Windows.Forms.ComboBox _cboAgrOFAllPayMade;

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboAgrOFAllPayMade; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboAgrOFAllPayMade = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboAgrOFAllAmtsRcvd")]
        private System.Windows.Forms.ComboBox _cboAgrOFAllAmtsRcvd;

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboAgrOFAllAmtsRcvd; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboAgrOFAllAmtsRcvd = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboTotalSalesExcOneCr")]
        private System.Windows.Forms.ComboBox _cboTotalSalesExcOneCr;

        internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboTotalSalesExcOneCr; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboTotalSalesExcOneCr = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboIncDclrdUs")]
        private System.Windows.Forms.ComboBox _cboIncDclrdUs;

        internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboIncDclrdUs; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboIncDclrdUs = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label436")]
        private System.Windows.Forms.Label _Label436;

        internal virtual System.Windows.Forms.Label Label436
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label436; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label436 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label437")]
        private System.Windows.Forms.Label _Label437;

        internal virtual System.Windows.Forms.Label Label437
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label437; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label437 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label438")]
        private System.Windows.Forms.Label _Label438;

        internal virtual System.Windows.Forms.Label Label438
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label438; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label438 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label439")]
        private System.Windows.Forms.Label _Label439;

        internal virtual System.Windows.Forms.Label Label439
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label439; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label439 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("chkAccountAuditFlag")]
        private System.Windows.Forms.CheckBox _chkAccountAuditFlag;

        internal virtual System.Windows.Forms.CheckBox chkAccountAuditFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _chkAccountAuditFlag; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chkAccountAuditFlag = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label394")]
        private System.Windows.Forms.Label _Label394;

        internal virtual System.Windows.Forms.Label Label394
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label394; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label394 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFMV112A")]
        private System.Windows.Forms.TextBox _txtFMV112A;

        internal virtual System.Windows.Forms.TextBox txtFMV112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFMV112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFMV112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label399")]
        private System.Windows.Forms.Label _Label399;

        internal virtual System.Windows.Forms.Label Label399
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label399; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label399 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label400")]
        private System.Windows.Forms.Label _Label400;

        internal virtual System.Windows.Forms.Label Label400
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label400; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label400 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label440")]
        private System.Windows.Forms.Label _Label440;

        internal virtual System.Windows.Forms.Label Label440
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label440; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label440 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label441")]
        private System.Windows.Forms.Label _Label441;

        internal virtual System.Windows.Forms.Label Label441
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label441; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label441 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label442")]
        private System.Windows.Forms.Label _Label442;

        internal virtual System.Windows.Forms.Label Label442
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label442; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label442 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label443")]
        private System.Windows.Forms.Label _Label443;

        internal virtual System.Windows.Forms.Label Label443
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label443; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label443 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label444")]
        private System.Windows.Forms.Label _Label444;

        internal virtual System.Windows.Forms.Label Label444
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label444; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label444 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label445")]
        private System.Windows.Forms.Label _Label445;

        internal virtual System.Windows.Forms.Label Label445
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label445; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label445 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBalance112A")]
        private System.Windows.Forms.TextBox _txtBalance112A;

        internal virtual System.Windows.Forms.TextBox txtBalance112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtBalance112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtBalance112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCostAcqWithoutIndx112A")]
        private System.Windows.Forms.TextBox _txtCostAcqWithoutIndx112A;

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtCostAcqWithoutIndx112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCostAcqWithoutIndx112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAcquisitionCost112A")]
        private System.Windows.Forms.TextBox _txtAcquisitionCost112A;

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAcquisitionCost112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAcquisitionCost112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGBeforelowerB1B2112A")]
        private System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2112A;

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtLTCGBeforelowerB1B2112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLTCGBeforelowerB1B2112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFairMktValueCapAst112A")]
        private System.Windows.Forms.TextBox _txtFairMktValueCapAst112A;

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFairMktValueCapAst112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFairMktValueCapAst112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtExpExclCnctTransfer112A")]
        private System.Windows.Forms.TextBox _txtExpExclCnctTransfer112A;

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtExpExclCnctTransfer112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtExpExclCnctTransfer112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductions112A")]
        private System.Windows.Forms.TextBox _txtDeductions112A;

        internal virtual System.Windows.Forms.TextBox txtDeductions112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductions112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtDeductions112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSaleValue112A")]
        private System.Windows.Forms.TextBox _txtSaleValue112A;

        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSaleValue112A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSaleValue112A = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label217")]
        private System.Windows.Forms.Label _Label217;

        internal virtual System.Windows.Forms.Label Label217
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label217; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label217 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label255")]
        private System.Windows.Forms.Label _Label255;

        internal virtual System.Windows.Forms.Label Label255
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label255; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label255 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label257")]
        private System.Windows.Forms.Label _Label257;

        internal virtual System.Windows.Forms.Label Label257
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label257; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label257 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label262")]
        private System.Windows.Forms.Label _Label262;

        internal virtual System.Windows.Forms.Label Label262
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label262; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label262 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label363")]
        private System.Windows.Forms.Label _Label363;

        internal virtual System.Windows.Forms.Label Label363
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label363; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label363 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label389")]
        private System.Windows.Forms.Label _Label389;

        internal virtual System.Windows.Forms.Label Label389
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label389; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label389 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label393")]
        private System.Windows.Forms.Label _Label393;

        internal virtual System.Windows.Forms.Label Label393
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label393; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label393 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label414")]
        private System.Windows.Forms.Label _Label414;

        internal virtual System.Windows.Forms.Label Label414
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label414; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label414 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label432")]
        private System.Windows.Forms.Label _Label432;

        internal virtual System.Windows.Forms.Label Label432
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label432; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label432 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBalance115AD")]
        private System.Windows.Forms.TextBox _txtBalance115AD;

        internal virtual System.Windows.Forms.TextBox txtBalance115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtBalance115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtBalance115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCostAcqWithoutIndx115AD")]
        private System.Windows.Forms.TextBox _txtCostAcqWithoutIndx115AD;

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtCostAcqWithoutIndx115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCostAcqWithoutIndx115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAcquisitionCost115AD")]
        private System.Windows.Forms.TextBox _txtAcquisitionCost115AD;

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAcquisitionCost115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAcquisitionCost115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGBeforelowerB1B2115AD")]
        private System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2115AD;

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtLTCGBeforelowerB1B2115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLTCGBeforelowerB1B2115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFairMktValueCapAst115AD")]
        private System.Windows.Forms.TextBox _txtFairMktValueCapAst115AD;

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFairMktValueCapAst115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFairMktValueCapAst115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFMV115AD")]
        private System.Windows.Forms.TextBox _txtFMV115AD;

        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtFMV115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFMV115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtExpExclCnctTransfer115AD")]
        private System.Windows.Forms.TextBox _txtExpExclCnctTransfer115AD;

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtExpExclCnctTransfer115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtExpExclCnctTransfer115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductions115AD")]
        private System.Windows.Forms.TextBox _txtDeductions115AD;

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductions115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtDeductions115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSaleValue115AD")]
        private System.Windows.Forms.TextBox _txtSaleValue115AD;

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSaleValue115AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSaleValue115AD = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalIncItem13")]
        private System.Windows.Forms.TextBox _txtTotalIncItem13;

        internal virtual System.Windows.Forms.TextBox txtTotalIncItem13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtTotalIncItem13; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalIncItem13_TextChanged;
                var withBlock =  _txtTotalIncItem13;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtTotalIncItem13 = value;
                withBlock =  _txtTotalIncItem13;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label474")]
        private System.Windows.Forms.Label _Label474;

        internal virtual System.Windows.Forms.Label Label474
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label474; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label474 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label480")]
        private System.Windows.Forms.Label _Label480;

        internal virtual System.Windows.Forms.Label Label480
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label480; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label480 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label479")]
        private System.Windows.Forms.Label _Label479;

        internal virtual System.Windows.Forms.Label Label479
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label479; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label479 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label478")]
        private System.Windows.Forms.Label _Label478;

        internal virtual System.Windows.Forms.Label Label478
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label478; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label478 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label477")]
        private System.Windows.Forms.Label _Label477;

        internal virtual System.Windows.Forms.Label Label477
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label477; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label477 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label476")]
        private System.Windows.Forms.Label _Label476;

        internal virtual System.Windows.Forms.Label Label476
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label476; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label476 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label475")]
        private System.Windows.Forms.Label _Label475;

        internal virtual System.Windows.Forms.Label Label475
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label475; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label475 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductClaimSec35AD")]
        private System.Windows.Forms.TextBox _txtDeductClaimSec35AD;

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec35AD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductClaimSec35AD; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDeductClaimSec6A_TextChanged;
                var withBlock =  _txtDeductClaimSec35AD;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtDeductClaimSec35AD = value;
                withBlock =  _txtDeductClaimSec35AD;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label481")]
        private System.Windows.Forms.Label _Label481;

        internal virtual System.Windows.Forms.Label Label481
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label481; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label481 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAdjustedUnderSec115JC")]
        private System.Windows.Forms.TextBox _txtAdjustedUnderSec115JC;

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAdjustedUnderSec115JC; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAdjustedUnderSec115JC_TextChanged;
                var withBlock =  _txtAdjustedUnderSec115JC;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtAdjustedUnderSec115JC = value;
                withBlock =  _txtAdjustedUnderSec115JC;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxPayableUnderSec115JC")]
        private System.Windows.Forms.TextBox _txtTaxPayableUnderSec115JC;

        internal virtual System.Windows.Forms.TextBox txtTaxPayableUnderSec115JC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtTaxPayableUnderSec115JC; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTaxPayableUnderSec115JC = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductClaimSec6A")]
        private System.Windows.Forms.TextBox _txtDeductClaimSec6A;

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec6A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductClaimSec6A; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDeductClaimSec6A_TextChanged;
                var withBlock =  _txtDeductClaimSec6A;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtDeductClaimSec6A = value;
                withBlock =  _txtDeductClaimSec6A;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductClaimSec10AA")]
        private System.Windows.Forms.TextBox _txtDeductClaimSec10AA;

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec10AA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtDeductClaimSec10AA; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDeductClaimSec6A_TextChanged;
                var withBlock =  _txtDeductClaimSec10AA;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtDeductClaimSec10AA = value;
                withBlock =  _txtDeductClaimSec10AA;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAMTTotal")]
        private System.Windows.Forms.TextBox _txtAMTTotal;

        internal virtual System.Windows.Forms.TextBox txtAMTTotal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAMTTotal; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalIncItem13_TextChanged;
                var withBlock =  _txtAMTTotal;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= eventHandler;
                }
                _txtAMTTotal = value;
                withBlock =  _txtAMTTotal;
                if (withBlock != null)
                {
                    withBlock.TextChanged += eventHandler;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label350")]
        private System.Windows.Forms.Label _Label350;

        internal virtual System.Windows.Forms.Label Label350
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label350; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label350 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label285")]
        private System.Windows.Forms.Label _Label285;

        internal virtual System.Windows.Forms.Label Label285
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label285; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label285 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label7")]
        private System.Windows.Forms.Label _Label7;

        internal virtual System.Windows.Forms.Label Label7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label7; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAdjustAccTax115BADAmt")]
        private System.Windows.Forms.TextBox _txtAdjustAccTax115BADAmt;

        internal virtual System.Windows.Forms.TextBox txtAdjustAccTax115BADAmt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAdjustAccTax115BADAmt; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAdjustAccTax115BADAmt = value; }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label132")]
        private System.Windows.Forms.Label _Label132;

        internal virtual System.Windows.Forms.Label Label132
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label132; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label132 = value; }
        }
    }
}
