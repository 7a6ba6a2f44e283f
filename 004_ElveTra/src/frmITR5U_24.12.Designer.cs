using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD { get => _txtAcquisitionCost115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtAcquisitionCost115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD { get => _txtLTCGBeforelowerB1B2115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtLTCGBeforelowerB1B2115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD { get => _txtFairMktValueCapAst115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtFairMktValueCapAst115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD { get => _txtFMV115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtFMV115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD { get => _txtExpExclCnctTransfer115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtExpExclCnctTransfer115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD { get => _txtDeductions115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtDeductions115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD { get => _txtSaleValue115AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtSaleValue115AD = value; }

        internal virtual System.Windows.Forms.TextBox txtTotalIncItem13
        {
            get => _txtTotalIncItem13;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalIncItem13 = _txtTotalIncItem13;
                if (withEventsField_txtTotalIncItem13 != null)
                {
                    withEventsField_txtTotalIncItem13.TextChanged -= txtTotalIncItem13_TextChanged;
                }

                _txtTotalIncItem13 = value;
                withEventsField_txtTotalIncItem13 = _txtTotalIncItem13;
                if (withEventsField_txtTotalIncItem13 != null)
                {
                    withEventsField_txtTotalIncItem13.TextChanged += txtTotalIncItem13_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label474 { get => _Label474; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label474 = value; }

        internal virtual System.Windows.Forms.Label Label480 { get => _Label480; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label480 = value; }

        internal virtual System.Windows.Forms.Label Label479 { get => _Label479; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label479 = value; }

        internal virtual System.Windows.Forms.Label Label478 { get => _Label478; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label478 = value; }

        internal virtual System.Windows.Forms.Label Label477 { get => _Label477; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label477 = value; }

        internal virtual System.Windows.Forms.Label Label476 { get => _Label476; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label476 = value; }

        internal virtual System.Windows.Forms.Label Label475 { get => _Label475; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label475 = value; }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec35AD
        {
            get => _txtDeductClaimSec35AD; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtDeductClaimSec35AD = _txtDeductClaimSec35AD;
                if (withEventsField_txtDeductClaimSec35AD != null)
                {
                    withEventsField_txtDeductClaimSec35AD.TextChanged -= txtDeductClaimSec6A_TextChanged;
                }

                _txtDeductClaimSec35AD = value;
                withEventsField_txtDeductClaimSec35AD = _txtDeductClaimSec35AD;
                if (withEventsField_txtDeductClaimSec35AD != null)
                {
                    withEventsField_txtDeductClaimSec35AD.TextChanged += txtDeductClaimSec6A_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label481 { get => _Label481; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label481 = value; }

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JC
        {
            get => _txtAdjustedUnderSec115JC; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtAdjustedUnderSec115JC = _txtAdjustedUnderSec115JC;
                if (withEventsField_txtAdjustedUnderSec115JC != null)
                {
                    withEventsField_txtAdjustedUnderSec115JC.TextChanged -= txtAdjustedUnderSec115JC_TextChanged;
                }

                _txtAdjustedUnderSec115JC = value;
                withEventsField_txtAdjustedUnderSec115JC = _txtAdjustedUnderSec115JC;
                if (withEventsField_txtAdjustedUnderSec115JC != null)
                {
                    withEventsField_txtAdjustedUnderSec115JC.TextChanged += txtAdjustedUnderSec115JC_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableUnderSec115JC { get => _txtTaxPayableUnderSec115JC; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtTaxPayableUnderSec115JC = value; }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec6A
        {
            get => _txtDeductClaimSec6A; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtDeductClaimSec6A = _txtDeductClaimSec6A;
                if (withEventsField_txtDeductClaimSec6A != null)
                {
                    withEventsField_txtDeductClaimSec6A.TextChanged -= txtDeductClaimSec6A_TextChanged;
                }

                _txtDeductClaimSec6A = value;
                withEventsField_txtDeductClaimSec6A = _txtDeductClaimSec6A;
                if (withEventsField_txtDeductClaimSec6A != null)
                {
                    withEventsField_txtDeductClaimSec6A.TextChanged += txtDeductClaimSec6A_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec10AA
        {
            get => _txtDeductClaimSec10AA; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtDeductClaimSec10AA = _txtDeductClaimSec10AA;
                if (withEventsField_txtDeductClaimSec10AA != null)
                {
                    withEventsField_txtDeductClaimSec10AA.TextChanged -= txtDeductClaimSec6A_TextChanged;
                }

                _txtDeductClaimSec10AA = value;
                withEventsField_txtDeductClaimSec10AA = _txtDeductClaimSec10AA;
                if (withEventsField_txtDeductClaimSec10AA != null)
                {
                    withEventsField_txtDeductClaimSec10AA.TextChanged += txtDeductClaimSec6A_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAMTTotal
        {
            get => _txtAMTTotal; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtAMTTotal = _txtAMTTotal;
                if (withEventsField_txtAMTTotal != null)
                {
                    withEventsField_txtAMTTotal.TextChanged -= txtTotalIncItem13_TextChanged;
                }

                _txtAMTTotal = value;
                withEventsField_txtAMTTotal = _txtAMTTotal;
                if (withEventsField_txtAMTTotal != null)
                {
                    withEventsField_txtAMTTotal.TextChanged += txtTotalIncItem13_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label350 { get => _Label350; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label350 = value; }

        internal virtual System.Windows.Forms.Label Label285 { get => _Label285; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label285 = value; }

        internal virtual System.Windows.Forms.Label Label7 { get => _Label7; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label7 = value; }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar { get => _txtReprAadhar; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtReprAadhar = value; }

        internal virtual System.Windows.Forms.Label Label501 { get => _Label501; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label501 = value; }

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar { get => _txtAudFrmAadhaar; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtAudFrmAadhaar = value; }

        internal virtual System.Windows.Forms.Label Label159 { get => _Label159; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label159 = value; }

        internal virtual System.Windows.Forms.TextBox txtAdjustAccTax115BADAmt { get => _txtAdjustAccTax115BADAmt; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtAdjustAccTax115BADAmt = value; }

        internal virtual System.Windows.Forms.Label Label132 { get => _Label132; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label132 = value; }

        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime { get => _cboNewTaxRegime; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _cboNewTaxRegime = value; }

        internal virtual System.Windows.Forms.TabPage TabPage22 { get => _TabPage22; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _TabPage22 = value; }

        internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IC { get => _txtTotSchedule80_IC; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtTotSchedule80_IC = value; }

        internal virtual System.Windows.Forms.TextBox txtTotDeductInNorthEast
        {
            get => _txtTotDeductInNorthEast; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotDeductInNorthEast = _txtTotDeductInNorthEast;
                if (withEventsField_txtTotDeductInNorthEast != null)
                {
                    withEventsField_txtTotDeductInNorthEast.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
                }

                _txtTotDeductInNorthEast = value;
                withEventsField_txtTotDeductInNorthEast = _txtTotDeductInNorthEast;
                if (withEventsField_txtTotDeductInNorthEast != null)
                {
                    withEventsField_txtTotDeductInNorthEast.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label473 { get => _Label473; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label473 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_TRIPURA
        {
            get => _txtINDSRTL_TRIPURA; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_TRIPURA = _txtINDSRTL_TRIPURA;
                if (withEventsField_txtINDSRTL_TRIPURA != null)
                {
                    withEventsField_txtINDSRTL_TRIPURA.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_TRIPURA = value;
                withEventsField_txtINDSRTL_TRIPURA = _txtINDSRTL_TRIPURA;
                if (withEventsField_txtINDSRTL_TRIPURA != null)
                {
                    withEventsField_txtINDSRTL_TRIPURA.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label472 { get => _Label472; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label472 = value; }

        internal virtual System.Windows.Forms.Label Label471 { get => _Label471; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label471 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MEGHALAYA
        {
            get => _txtINDSRTL_MEGHALAYA; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_MEGHALAYA = _txtINDSRTL_MEGHALAYA;
                if (withEventsField_txtINDSRTL_MEGHALAYA != null)
                {
                    withEventsField_txtINDSRTL_MEGHALAYA.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_MEGHALAYA = value;
                withEventsField_txtINDSRTL_MEGHALAYA = _txtINDSRTL_MEGHALAYA;
                if (withEventsField_txtINDSRTL_MEGHALAYA != null)
                {
                    withEventsField_txtINDSRTL_MEGHALAYA.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label470 { get => _Label470; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label470 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MIZORAM
        {
            get => _txtINDSRTL_MIZORAM; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_MIZORAM = _txtINDSRTL_MIZORAM;
                if (withEventsField_txtINDSRTL_MIZORAM != null)
                {
                    withEventsField_txtINDSRTL_MIZORAM.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_MIZORAM = value;
                withEventsField_txtINDSRTL_MIZORAM = _txtINDSRTL_MIZORAM;
                if (withEventsField_txtINDSRTL_MIZORAM != null)
                {
                    withEventsField_txtINDSRTL_MIZORAM.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label469 { get => _Label469; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label469 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MANIPUR
        {
            get => _txtINDSRTL_MANIPUR; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_MANIPUR = _txtINDSRTL_MANIPUR;
                if (withEventsField_txtINDSRTL_MANIPUR != null)
                {
                    withEventsField_txtINDSRTL_MANIPUR.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_MANIPUR = value;
                withEventsField_txtINDSRTL_MANIPUR = _txtINDSRTL_MANIPUR;
                if (withEventsField_txtINDSRTL_MANIPUR != null)
                {
                    withEventsField_txtINDSRTL_MANIPUR.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label468 { get => _Label468; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label468 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ARUNPRADESH
        {
            get => _txtINDSRTL_ARUNPRADESH; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_ARUNPRADESH = _txtINDSRTL_ARUNPRADESH;
                if (withEventsField_txtINDSRTL_ARUNPRADESH != null)
                {
                    withEventsField_txtINDSRTL_ARUNPRADESH.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_ARUNPRADESH = value;
                withEventsField_txtINDSRTL_ARUNPRADESH = _txtINDSRTL_ARUNPRADESH;
                if (withEventsField_txtINDSRTL_ARUNPRADESH != null)
                {
                    withEventsField_txtINDSRTL_ARUNPRADESH.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label467 { get => _Label467; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label467 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ASSAM
        {
            get => _txtINDSRTL_ASSAM; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_ASSAM = _txtINDSRTL_ASSAM;
                if (withEventsField_txtINDSRTL_ASSAM != null)
                {
                    withEventsField_txtINDSRTL_ASSAM.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_ASSAM = value;
                withEventsField_txtINDSRTL_ASSAM = _txtINDSRTL_ASSAM;
                if (withEventsField_txtINDSRTL_ASSAM != null)
                {
                    withEventsField_txtINDSRTL_ASSAM.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label466 { get => _Label466; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label466 = value; }

        internal virtual System.Windows.Forms.Label Label465 { get => _Label465; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label465 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_UTTARANCHAL
        {
            get => _txtINDSRTL_UTTARANCHAL; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_UTTARANCHAL = _txtINDSRTL_UTTARANCHAL;
                if (withEventsField_txtINDSRTL_UTTARANCHAL != null)
                {
                    withEventsField_txtINDSRTL_UTTARANCHAL.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
                }

                _txtINDSRTL_UTTARANCHAL = value;
                withEventsField_txtINDSRTL_UTTARANCHAL = _txtINDSRTL_UTTARANCHAL;
                if (withEventsField_txtINDSRTL_UTTARANCHAL != null)
                {
                    withEventsField_txtINDSRTL_UTTARANCHAL.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label464 { get => _Label464; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label464 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_HP
        {
            get => _txtINDSRTL_HP; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_HP = _txtINDSRTL_HP;
                if (withEventsField_txtINDSRTL_HP != null)
                {
                    withEventsField_txtINDSRTL_HP.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
                }

                _txtINDSRTL_HP = value;
                withEventsField_txtINDSRTL_HP = _txtINDSRTL_HP;
                if (withEventsField_txtINDSRTL_HP != null)
                {
                    withEventsField_txtINDSRTL_HP.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label463 { get => _Label463; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label463 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSTRL_SIKKIM
        {
            get => _txtINDSTRL_SIKKIM; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSTRL_SIKKIM = _txtINDSTRL_SIKKIM;
                if (withEventsField_txtINDSTRL_SIKKIM != null)
                {
                    withEventsField_txtINDSTRL_SIKKIM.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
                }

                _txtINDSTRL_SIKKIM = value;
                withEventsField_txtINDSTRL_SIKKIM = _txtINDSTRL_SIKKIM;
                if (withEventsField_txtINDSTRL_SIKKIM != null)
                {
                    withEventsField_txtINDSTRL_SIKKIM.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label462 { get => _Label462; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label462 = value; }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_NAGALND
        {
            get => _txtINDSRTL_NAGALND; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtINDSRTL_NAGALND = _txtINDSRTL_NAGALND;
                if (withEventsField_txtINDSRTL_NAGALND != null)
                {
                    withEventsField_txtINDSRTL_NAGALND.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
                }

                _txtINDSRTL_NAGALND = value;
                withEventsField_txtINDSRTL_NAGALND = _txtINDSRTL_NAGALND;
                if (withEventsField_txtINDSRTL_NAGALND != null)
                {
                    withEventsField_txtINDSRTL_NAGALND.TextChanged += txtINDSRTL_ASSAM_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label460 { get => _Label460; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label460 = value; }
    }
}
