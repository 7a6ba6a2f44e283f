using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHlthInsPremParents = _txtHlthInsPremParents;
                if (withEventsField__txtHlthInsPremParents is object)
                    withEventsField__txtHlthInsPremParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents is object)
                    _txtHlthInsPremParents.TextChanged += txtHlthInsPremParents_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
                if (withEventsField__txtMedicalExpSlfFamSrCtzn is object)
                    withEventsField__txtMedicalExpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtMedicalExpSlfFamSrCtzn = value;
                if (_txtMedicalExpSlfFamSrCtzn is object)
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (withEventsField__txtPrevHlthChckUpSlfFamSrCtzn is object)
                    withEventsField__txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (_txtPrevHlthChckUpSlfFamSrCtzn is object)
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
                if (withEventsField__txtHlthInsPremSlfFamSrCtzn is object)
                    withEventsField__txtHlthInsPremSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                _txtHlthInsPremSlfFamSrCtzn = value;
                if (_txtHlthInsPremSlfFamSrCtzn is object)
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
                if (withEventsField__txtPrevHlthChckUpSlfFam is object)
                    withEventsField__txtPrevHlthChckUpSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                _txtPrevHlthChckUpSlfFam = value;
                if (_txtPrevHlthChckUpSlfFam is object)
                    _txtPrevHlthChckUpSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
                if (withEventsField__txtHealthInsPremSlfFam is object)
                    withEventsField__txtHealthInsPremSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                _txtHealthInsPremSlfFam = value;
                if (_txtHealthInsPremSlfFam is object)
                    _txtHealthInsPremSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label262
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

        internal virtual System.Windows.Forms.Label Label430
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

        internal virtual System.Windows.Forms.Label Label431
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

        internal virtual System.Windows.Forms.Label Label432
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

        internal virtual System.Windows.Forms.Label Label433
        {
            get
            {
                return _Label433;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label433 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label434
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

        internal virtual System.Windows.Forms.Label Label435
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

        internal virtual System.Windows.Forms.Label Label436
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

        internal virtual System.Windows.Forms.Label Label437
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

        internal virtual System.Windows.Forms.Label Label438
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

        internal virtual System.Windows.Forms.Label Label439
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

        internal virtual System.Windows.Forms.Label Label440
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

        internal virtual System.Windows.Forms.Label Label441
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

        internal virtual System.Windows.Forms.Label Label442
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

        internal virtual System.Windows.Forms.Label Label443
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

        internal virtual System.Windows.Forms.Label Label444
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

        internal virtual System.Windows.Forms.Label Label445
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

        internal virtual System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV112A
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

        internal virtual System.Windows.Forms.Label Label266
        {
            get
            {
                return _Label266;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label268
        {
            get
            {
                return _Label268;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label321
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

        internal virtual System.Windows.Forms.Label Label323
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

        internal virtual System.Windows.Forms.Label Label325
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

        internal virtual System.Windows.Forms.Label Label327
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

        internal virtual System.Windows.Forms.Label Label331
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

        internal virtual System.Windows.Forms.Label Label333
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

        internal virtual System.Windows.Forms.TextBox txtBalance112A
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

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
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

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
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

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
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

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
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

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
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

        internal virtual System.Windows.Forms.TextBox txtDeductions112A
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

        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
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

        internal virtual System.Windows.Forms.Label Label447
        {
            get
            {
                return _Label447;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label447 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label399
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

        internal virtual System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalance115AD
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

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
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

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label385
        {
            get
            {
                return _Label385;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprTPSAPaymentDetails = _sprTPSAPaymentDetails;
                if (withEventsField__sprTPSAPaymentDetails is object)
                {
                    withEventsField__sprTPSAPaymentDetails.EditChange -= sprTPSAPaymentDetails_EditChange;
                    withEventsField__sprTPSAPaymentDetails.Advance -= sprTPSAPaymentDetails_Advance;
                    ((System.Windows.Forms.Control)withEventsField__sprTPSAPaymentDetails).MouseDown -= sprTPSAPaymentDetails_MouseDown;
                }

                _sprTPSAPaymentDetails = value;
                if (_sprTPSAPaymentDetails is object)
                {
                    _sprTPSAPaymentDetails.EditChange += sprTPSAPaymentDetails_EditChange;
                    _sprTPSAPaymentDetails.Advance += sprTPSAPaymentDetails_Advance;
                    ((System.Windows.Forms.Control)_sprTPSAPaymentDetails).MouseDown += sprTPSAPaymentDetails_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }
    }
}
