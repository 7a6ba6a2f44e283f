namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalIncItem13
        {
            get
            {
                return _txtTotalIncItem13;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalIncItem13_TextChanged = new System.EventHandler(txtTotalIncItem13_TextChanged);
                if (_txtTotalIncItem13 != null)
                {
                    _txtTotalIncItem13.TextChanged -= withEventsField__txtTotalIncItem13_TextChanged;
                }

                _txtTotalIncItem13 = value;
                if (_txtTotalIncItem13 != null)
                {
                    _txtTotalIncItem13.TextChanged += withEventsField__txtTotalIncItem13_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label474
        {
            get
            {
                return _Label474;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            get
            {
                return _Label480;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label479
        {
            get
            {
                return _Label479;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label478
        {
            get
            {
                return _Label478;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label478 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label477
        {
            get
            {
                return _Label477;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label476
        {
            get
            {
                return _Label476;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label475
        {
            get
            {
                return _Label475;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec35AD
        {
            get
            {
                return _txtDeductClaimSec35AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtDeductClaimSec35AD_TextChanged = new System.EventHandler(txtDeductClaimSec6A_TextChanged);
                if (_txtDeductClaimSec35AD != null)
                {
                    _txtDeductClaimSec35AD.TextChanged -= withEventsField__txtDeductClaimSec35AD_TextChanged;
                }

                _txtDeductClaimSec35AD = value;
                if (_txtDeductClaimSec35AD != null)
                {
                    _txtDeductClaimSec35AD.TextChanged += withEventsField__txtDeductClaimSec35AD_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            get
            {
                return _Label481;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JC
        {
            get
            {
                return _txtAdjustedUnderSec115JC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAdjustedUnderSec115JC_TextChanged = new System.EventHandler(txtAdjustedUnderSec115JC_TextChanged);
                if (_txtAdjustedUnderSec115JC != null)
                {
                    _txtAdjustedUnderSec115JC.TextChanged -= withEventsField__txtAdjustedUnderSec115JC_TextChanged;
                }

                _txtAdjustedUnderSec115JC = value;
                if (_txtAdjustedUnderSec115JC != null)
                {
                    _txtAdjustedUnderSec115JC.TextChanged += withEventsField__txtAdjustedUnderSec115JC_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableUnderSec115JC
        {
            get
            {
                return _txtTaxPayableUnderSec115JC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPayableUnderSec115JC = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec6A
        {
            get
            {
                return _txtDeductClaimSec6A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtDeductClaimSec6A_TextChanged = new System.EventHandler(txtDeductClaimSec6A_TextChanged);
                if (_txtDeductClaimSec6A != null)
                {
                    _txtDeductClaimSec6A.TextChanged -= withEventsField__txtDeductClaimSec6A_TextChanged;
                }

                _txtDeductClaimSec6A = value;
                if (_txtDeductClaimSec6A != null)
                {
                    _txtDeductClaimSec6A.TextChanged += withEventsField__txtDeductClaimSec6A_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec10AA
        {
            get
            {
                return _txtDeductClaimSec10AA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtDeductClaimSec10AA_TextChanged = new System.EventHandler(txtDeductClaimSec6A_TextChanged);
                if (_txtDeductClaimSec10AA != null)
                {
                    _txtDeductClaimSec10AA.TextChanged -= withEventsField__txtDeductClaimSec10AA_TextChanged;
                }

                _txtDeductClaimSec10AA = value;
                if (_txtDeductClaimSec10AA != null)
                {
                    _txtDeductClaimSec10AA.TextChanged += withEventsField__txtDeductClaimSec10AA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAMTTotal
        {
            get
            {
                return _txtAMTTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAMTTotal_TextChanged = new System.EventHandler(txtTotalIncItem13_TextChanged);
                if (_txtAMTTotal != null)
                {
                    _txtAMTTotal.TextChanged -= withEventsField__txtAMTTotal_TextChanged;
                }

                _txtAMTTotal = value;
                if (_txtAMTTotal != null)
                {
                    _txtAMTTotal.TextChanged += withEventsField__txtAMTTotal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label350
        {
            get
            {
                return _Label350;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label350 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label501
        {
            get
            {
                return _Label501;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label501 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label159
        {
            get
            {
                return _Label159;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdjustAccTax115BADAmt
        {
            get
            {
                return _txtAdjustAccTax115BADAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAdjustAccTax115BADAmt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label132
        {
            get
            {
                return _Label132;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            get
            {
                return _cboNewTaxRegime;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNewTaxRegime = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IC
        {
            get
            {
                return _txtTotSchedule80_IC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotSchedule80_IC = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotDeductInNorthEast
        {
            get
            {
                return _txtTotDeductInNorthEast;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotDeductInNorthEast_TextChanged = new System.EventHandler(txtINDSTRL_SIKKIM_TextChanged);
                if (_txtTotDeductInNorthEast != null)
                {
                    _txtTotDeductInNorthEast.TextChanged -= withEventsField__txtTotDeductInNorthEast_TextChanged;
                }

                _txtTotDeductInNorthEast = value;
                if (_txtTotDeductInNorthEast != null)
                {
                    _txtTotDeductInNorthEast.TextChanged += withEventsField__txtTotDeductInNorthEast_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {
            get
            {
                return _Label473;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_TRIPURA
        {
            get
            {
                return _txtINDSRTL_TRIPURA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_TRIPURA_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_TRIPURA != null)
                {
                    _txtINDSRTL_TRIPURA.TextChanged -= withEventsField__txtINDSRTL_TRIPURA_TextChanged;
                }

                _txtINDSRTL_TRIPURA = value;
                if (_txtINDSRTL_TRIPURA != null)
                {
                    _txtINDSRTL_TRIPURA.TextChanged += withEventsField__txtINDSRTL_TRIPURA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label472
        {
            get
            {
                return _Label472;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MEGHALAYA
        {
            get
            {
                return _txtINDSRTL_MEGHALAYA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_MEGHALAYA_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_MEGHALAYA != null)
                {
                    _txtINDSRTL_MEGHALAYA.TextChanged -= withEventsField__txtINDSRTL_MEGHALAYA_TextChanged;
                }

                _txtINDSRTL_MEGHALAYA = value;
                if (_txtINDSRTL_MEGHALAYA != null)
                {
                    _txtINDSRTL_MEGHALAYA.TextChanged += withEventsField__txtINDSRTL_MEGHALAYA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MIZORAM
        {
            get
            {
                return _txtINDSRTL_MIZORAM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_MIZORAM_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_MIZORAM != null)
                {
                    _txtINDSRTL_MIZORAM.TextChanged -= withEventsField__txtINDSRTL_MIZORAM_TextChanged;
                }

                _txtINDSRTL_MIZORAM = value;
                if (_txtINDSRTL_MIZORAM != null)
                {
                    _txtINDSRTL_MIZORAM.TextChanged += withEventsField__txtINDSRTL_MIZORAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MANIPUR
        {
            get
            {
                return _txtINDSRTL_MANIPUR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_MANIPUR_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_MANIPUR != null)
                {
                    _txtINDSRTL_MANIPUR.TextChanged -= withEventsField__txtINDSRTL_MANIPUR_TextChanged;
                }

                _txtINDSRTL_MANIPUR = value;
                if (_txtINDSRTL_MANIPUR != null)
                {
                    _txtINDSRTL_MANIPUR.TextChanged += withEventsField__txtINDSRTL_MANIPUR_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label468
        {
            get
            {
                return _Label468;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label468 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ARUNPRADESH
        {
            get
            {
                return _txtINDSRTL_ARUNPRADESH;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_ARUNPRADESH_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_ARUNPRADESH != null)
                {
                    _txtINDSRTL_ARUNPRADESH.TextChanged -= withEventsField__txtINDSRTL_ARUNPRADESH_TextChanged;
                }

                _txtINDSRTL_ARUNPRADESH = value;
                if (_txtINDSRTL_ARUNPRADESH != null)
                {
                    _txtINDSRTL_ARUNPRADESH.TextChanged += withEventsField__txtINDSRTL_ARUNPRADESH_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label467
        {
            get
            {
                return _Label467;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label467 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ASSAM
        {
            get
            {
                return _txtINDSRTL_ASSAM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_ASSAM_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_ASSAM != null)
                {
                    _txtINDSRTL_ASSAM.TextChanged -= withEventsField__txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_ASSAM = value;
                if (_txtINDSRTL_ASSAM != null)
                {
                    _txtINDSRTL_ASSAM.TextChanged += withEventsField__txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return _Label465;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_UTTARANCHAL
        {
            get
            {
                return _txtINDSRTL_UTTARANCHAL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_UTTARANCHAL_TextChanged = new System.EventHandler(txtINDSTRL_SIKKIM_TextChanged);
                if (_txtINDSRTL_UTTARANCHAL != null)
                {
                    _txtINDSRTL_UTTARANCHAL.TextChanged -= withEventsField__txtINDSRTL_UTTARANCHAL_TextChanged;
                }

                _txtINDSRTL_UTTARANCHAL = value;
                if (_txtINDSRTL_UTTARANCHAL != null)
                {
                    _txtINDSRTL_UTTARANCHAL.TextChanged += withEventsField__txtINDSRTL_UTTARANCHAL_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_HP
        {
            get
            {
                return _txtINDSRTL_HP;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_HP_TextChanged = new System.EventHandler(txtINDSTRL_SIKKIM_TextChanged);
                if (_txtINDSRTL_HP != null)
                {
                    _txtINDSRTL_HP.TextChanged -= withEventsField__txtINDSRTL_HP_TextChanged;
                }

                _txtINDSRTL_HP = value;
                if (_txtINDSRTL_HP != null)
                {
                    _txtINDSRTL_HP.TextChanged += withEventsField__txtINDSRTL_HP_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSTRL_SIKKIM
        {
            get
            {
                return _txtINDSTRL_SIKKIM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSTRL_SIKKIM_TextChanged = new System.EventHandler(txtINDSTRL_SIKKIM_TextChanged);
                if (_txtINDSTRL_SIKKIM != null)
                {
                    _txtINDSTRL_SIKKIM.TextChanged -= withEventsField__txtINDSTRL_SIKKIM_TextChanged;
                }

                _txtINDSTRL_SIKKIM = value;
                if (_txtINDSTRL_SIKKIM != null)
                {
                    _txtINDSTRL_SIKKIM.TextChanged += withEventsField__txtINDSTRL_SIKKIM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_NAGALND
        {
            get
            {
                return _txtINDSRTL_NAGALND;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtINDSRTL_NAGALND_TextChanged = new System.EventHandler(txtINDSRTL_ASSAM_TextChanged);
                if (_txtINDSRTL_NAGALND != null)
                {
                    _txtINDSRTL_NAGALND.TextChanged -= withEventsField__txtINDSRTL_NAGALND_TextChanged;
                }

                _txtINDSRTL_NAGALND = value;
                if (_txtINDSRTL_NAGALND != null)
                {
                    _txtINDSRTL_NAGALND.TextChanged += withEventsField__txtINDSRTL_NAGALND_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label460
        {
            get
            {
                return _Label460;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }
    }
}
