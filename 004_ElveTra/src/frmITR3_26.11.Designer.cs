namespace ElveTra
{
    public partial class frmITR3_26 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtHealthInsPremSlfFam_TextChanged;
                global::System.Windows.Forms.TextBox textBox = _txtHealthInsPremSlfFam;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtHealthInsPremSlfFam = value;
                textBox = _txtHealthInsPremSlfFam;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label262
        {
            get
            {
                return _Label262;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label262 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label430
        {
            get
            {
                return _Label430;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label430 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label431
        {
            get
            {
                return _Label431;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label431 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label432
        {
            get
            {
                return _Label432;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label432 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label433
        {
            get
            {
                return _Label433;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label433 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label434
        {
            get
            {
                return _Label434;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label434 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label435
        {
            get
            {
                return _Label435;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label435 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label436
        {
            get
            {
                return _Label436;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label436 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label437
        {
            get
            {
                return _Label437;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label437 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label438
        {
            get
            {
                return _Label438;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label438 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label439
        {
            get
            {
                return _Label439;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label439 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label440
        {
            get
            {
                return _Label440;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label440 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label441
        {
            get
            {
                return _Label441;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label441 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label442
        {
            get
            {
                return _Label442;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label442 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label443
        {
            get
            {
                return _Label443;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label443 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label444
        {
            get
            {
                return _Label444;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label444 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label445
        {
            get
            {
                return _Label445;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label445 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label266
        {
            get
            {
                return _Label266;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label268
        {
            get
            {
                return _Label268;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label321
        {
            get
            {
                return _Label321;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label321 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label323
        {
            get
            {
                return _Label323;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label323 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label325
        {
            get
            {
                return _Label325;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label325 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label327
        {
            get
            {
                return _Label327;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label327 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label331
        {
            get
            {
                return _Label331;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label331 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label333
        {
            get
            {
                return _Label333;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label333 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label447
        {
            get
            {
                return _Label447;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label447 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label385
        {
            get
            {
                return _Label385;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprTPSAPaymentDetails_EditChange;
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprTPSAPaymentDetails_Advance;
                global::System.Windows.Forms.MouseEventHandler value4 = sprTPSAPaymentDetails_MouseDown;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                }

                _sprTPSAPaymentDetails = value;
                fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox textBox = _txtTotalAdditionalTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalAdditionalTax = value;
                textBox = _txtTotalAdditionalTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox textBox = _txtHealthEducationCess;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtHealthEducationCess = value;
                textBox = _txtHealthEducationCess;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox textBox = _txtSurcharge12Perc;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSurcharge12Perc = value;
                textBox = _txtSurcharge12Perc;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox textBox = _txtAdditionalIncTax18PercAbove;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAdditionalIncTax18PercAbove = value;
                textBox = _txtAdditionalIncTax18PercAbove;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }
    }
}
