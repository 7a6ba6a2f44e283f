using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        // Fields
        private Label _Label479;
        private Label _Label478;
        private Label _Label477;
        private Label _Label476;
        private Label _Label475;
        private TextBox _txtDeductClaimSec35AD;
        private Label _Label481;
        private TextBox _txtAdjustedUnderSec115JC;
        private TextBox _txtTaxPayableUnderSec115JC;
        private TextBox _txtDeductClaimSec6A;
        private TextBox _txtDeductClaimSec10AA;
        private TextBox _txtAMTTotal;
        private Label _Label350;
        private Label _Label285;
        private Label _Label7;
        private TextBox _txtReprAadhar;
        private Label _Label501;
        private TextBox _txtAudFrmAadhaar;
        private Label _Label159;
        private TextBox _txtAdjustAccTax115BADAmt;
        private Label _Label132;
        private ComboBox _cboNewTaxRegime;
        private TabPage _TabPage22;
        private TextBox _txtTotSchedule80_IC;
        private TextBox _txtTotDeductInNorthEast;
        private Label _Label473;
        private TextBox _txtINDSRTL_TRIPURA;
        private Label _Label472;
        private Label _Label471;
        private TextBox _txtINDSRTL_MEGHALAYA;
        private Label _Label470;
        private TextBox _txtINDSRTL_MIZORAM;
        private Label _Label469;
        private TextBox _txtINDSRTL_MANIPUR;
        private Label _Label468;
        private TextBox _txtINDSRTL_ARUNPRADESH;
        private Label _Label467;
        private TextBox _txtINDSRTL_ASSAM;
        private Label _Label466;
        private Label _Label465;
        private TextBox _txtINDSRTL_UTTARANCHAL;
        private Label _Label464;
        private TextBox _txtINDSRTL_HP;
        private Label _Label463;
        private TextBox _txtINDSTRL_SIKKIM;
        private Label _Label462;
        private TextBox _txtINDSRTL_NAGALND;
        private Label _Label460;
        private TextBox _txtFRIUTS_VEGTBLE;
        private Label _Label461;
        private TextBox _txtSTOR_TRANS;
        private Label _Label457;
        private TextBox _txtINDSRTL_JK;
        private TextBox _txtCOMM_PROD;
        private Label _Label453;
        private TextBox _txtHOUSING_PROJECT;
        internal virtual System.Windows.Forms.Label Label479
        {
            get
            {
                return this._Label479;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label479 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label478
        {
            get
            {
                return this._Label478;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label478 = value;
            }
        }
         
        internal virtual System.Windows.Forms.Label Label477
        {
            get
            {
                return this._Label477;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label477 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label476
        {
            get
            {
                return this._Label476;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label476 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label475
        {
            get
            {
                return this._Label475;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label475 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec35AD
        {
            get
            {
                return this._txtDeductClaimSec35AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductClaimSec6A_TextChanged);
                if (this._txtDeductClaimSec35AD != null)
                {
                    this._txtDeductClaimSec35AD.TextChanged -= eventHandler;
                }

                this._txtDeductClaimSec35AD = value;
                if (this._txtDeductClaimSec35AD != null)
                {
                    this._txtDeductClaimSec35AD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            get
            {
                return this._Label481;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label481 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JC
        {
            get
            {
                return this._txtAdjustedUnderSec115JC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtAdjustedUnderSec115JC_TextChanged);
                if (this._txtAdjustedUnderSec115JC != null)
                {
                    this._txtAdjustedUnderSec115JC.TextChanged -= eventHandler;
                }

                this._txtAdjustedUnderSec115JC = value;
                if (this._txtAdjustedUnderSec115JC != null)
                {
                    this._txtAdjustedUnderSec115JC.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableUnderSec115JC
        {
            get
            {
                return this._txtTaxPayableUnderSec115JC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxPayableUnderSec115JC = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec6A
        {
            get
            {
                return this._txtDeductClaimSec6A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductClaimSec6A_TextChanged);
                if (this._txtDeductClaimSec6A != null)
                {
                    this._txtDeductClaimSec6A.TextChanged -= eventHandler;
                }

                this._txtDeductClaimSec6A = value;
                if (this._txtDeductClaimSec6A != null)
                {
                    this._txtDeductClaimSec6A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductClaimSec10AA
        {
            get
            {
                return this._txtDeductClaimSec10AA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductClaimSec6A_TextChanged);
                if (this._txtDeductClaimSec10AA != null)
                {
                    this._txtDeductClaimSec10AA.TextChanged -= eventHandler;
                }

                this._txtDeductClaimSec10AA = value;
                if (this._txtDeductClaimSec10AA != null)
                {
                    this._txtDeductClaimSec10AA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAMTTotal
        {
            get
            {
                return this._txtAMTTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalIncItem13_TextChanged);
                if (this._txtAMTTotal != null)
                {
                    this._txtAMTTotal.TextChanged -= eventHandler;
                }

                this._txtAMTTotal = value;
                if (this._txtAMTTotal != null)
                {
                    this._txtAMTTotal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label350
        {
            get
            {
                return this._Label350;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label350 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return this._Label285;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            get
            {
                return this._Label7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label7 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return this._txtReprAadhar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprAadhar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label501
        {
            get
            {
                return this._Label501;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label501 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
        {
            get
            {
                return this._txtAudFrmAadhaar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAudFrmAadhaar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label159
        {
            get
            {
                return this._Label159;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label159 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdjustAccTax115BADAmt
        {
            get
            {
                return this._txtAdjustAccTax115BADAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAdjustAccTax115BADAmt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label132
        {
            get
            {
                return this._Label132;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label132 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            get
            {
                return this._cboNewTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboNewTaxRegime = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return this._TabPage22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage22 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IC
        {
            get
            {
                return this._txtTotSchedule80_IC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotSchedule80_IC = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotDeductInNorthEast
        {
            get
            {
                return this._txtTotDeductInNorthEast;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSTRL_SIKKIM_TextChanged);
                if (this._txtTotDeductInNorthEast != null)
                {
                    this._txtTotDeductInNorthEast.TextChanged -= eventHandler;
                }

                this._txtTotDeductInNorthEast = value;
                if (this._txtTotDeductInNorthEast != null)
                {
                    this._txtTotDeductInNorthEast.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {
            get
            {
                return this._Label473;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label473 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_TRIPURA
        {
            get
            {
                return this._txtINDSRTL_TRIPURA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_TRIPURA != null)
                {
                    this._txtINDSRTL_TRIPURA.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_TRIPURA = value;
                if (this._txtINDSRTL_TRIPURA != null)
                {
                    this._txtINDSRTL_TRIPURA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label472
        {
            get
            {
                return this._Label472;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label472 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return this._Label471;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label471 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MEGHALAYA
        {
            get
            {
                return this._txtINDSRTL_MEGHALAYA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_MEGHALAYA != null)
                {
                    this._txtINDSRTL_MEGHALAYA.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_MEGHALAYA = value;
                if (this._txtINDSRTL_MEGHALAYA != null)
                {
                    this._txtINDSRTL_MEGHALAYA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return this._Label470;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label470 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MIZORAM
        {
            get
            {
                return this._txtINDSRTL_MIZORAM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_MIZORAM != null)
                {
                    this._txtINDSRTL_MIZORAM.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_MIZORAM = value;
                if (this._txtINDSRTL_MIZORAM != null)
                {
                    this._txtINDSRTL_MIZORAM.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return this._Label469;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label469 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_MANIPUR
        {
            get
            {
                return this._txtINDSRTL_MANIPUR;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_MANIPUR != null)
                {
                    this._txtINDSRTL_MANIPUR.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_MANIPUR = value;
                if (this._txtINDSRTL_MANIPUR != null)
                {
                    this._txtINDSRTL_MANIPUR.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label468
        {
            get
            {
                return this._Label468;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label468 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ARUNPRADESH
        {
            get
            {
                return this._txtINDSRTL_ARUNPRADESH;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_ARUNPRADESH != null)
                {
                    this._txtINDSRTL_ARUNPRADESH.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_ARUNPRADESH = value;
                if (this._txtINDSRTL_ARUNPRADESH != null)
                {
                    this._txtINDSRTL_ARUNPRADESH.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label467
        {
            get
            {
                return this._Label467;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label467 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_ASSAM
        {
            get
            {
                return this._txtINDSRTL_ASSAM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_ASSAM != null)
                {
                    this._txtINDSRTL_ASSAM.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_ASSAM = value;
                if (this._txtINDSRTL_ASSAM != null)
                {
                    this._txtINDSRTL_ASSAM.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return this._Label466;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return this._Label465;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label465 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_UTTARANCHAL
        {
            get
            {
                return this._txtINDSRTL_UTTARANCHAL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSTRL_SIKKIM_TextChanged);
                if (this._txtINDSRTL_UTTARANCHAL != null)
                {
                    this._txtINDSRTL_UTTARANCHAL.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_UTTARANCHAL = value;
                if (this._txtINDSRTL_UTTARANCHAL != null)
                {
                    this._txtINDSRTL_UTTARANCHAL.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return this._Label464;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label464 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_HP
        {
            get
            {
                return this._txtINDSRTL_HP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSTRL_SIKKIM_TextChanged);
                if (this._txtINDSRTL_HP != null)
                {
                    this._txtINDSRTL_HP.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_HP = value;
                if (this._txtINDSRTL_HP != null)
                {
                    this._txtINDSRTL_HP.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return this._Label463;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label463 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSTRL_SIKKIM
        {
            get
            {
                return this._txtINDSTRL_SIKKIM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSTRL_SIKKIM_TextChanged);
                if (this._txtINDSTRL_SIKKIM != null)
                {
                    this._txtINDSTRL_SIKKIM.TextChanged -= eventHandler;
                }

                this._txtINDSTRL_SIKKIM = value;
                if (this._txtINDSTRL_SIKKIM != null)
                {
                    this._txtINDSTRL_SIKKIM.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return this._Label462;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label462 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_NAGALND
        {
            get
            {
                return this._txtINDSRTL_NAGALND;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_ASSAM_TextChanged);
                if (this._txtINDSRTL_NAGALND != null)
                {
                    this._txtINDSRTL_NAGALND.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_NAGALND = value;
                if (this._txtINDSRTL_NAGALND != null)
                {
                    this._txtINDSRTL_NAGALND.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label460
        {
            get
            {
                return this._Label460;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label460 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFRIUTS_VEGTBLE
        {
            get
            {
                return this._txtFRIUTS_VEGTBLE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_JK_TextChanged);
                if (this._txtFRIUTS_VEGTBLE != null)
                {
                    this._txtFRIUTS_VEGTBLE.TextChanged -= eventHandler;
                }

                this._txtFRIUTS_VEGTBLE = value;
                if (this._txtFRIUTS_VEGTBLE != null)
                {
                    this._txtFRIUTS_VEGTBLE.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label461
        {
            get
            {
                return this._Label461;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label461 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTOR_TRANS
        {
            get
            {
                return this._txtSTOR_TRANS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_JK_TextChanged);
                if (this._txtSTOR_TRANS != null)
                {
                    this._txtSTOR_TRANS.TextChanged -= eventHandler;
                }

                this._txtSTOR_TRANS = value;
                if (this._txtSTOR_TRANS != null)
                {
                    this._txtSTOR_TRANS.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label457
        {
            get
            {
                return this._Label457;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label457 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_JK
        {
            get
            {
                return this._txtINDSRTL_JK;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_JK_TextChanged);
                if (this._txtINDSRTL_JK != null)
                {
                    this._txtINDSRTL_JK.TextChanged -= eventHandler;
                }

                this._txtINDSRTL_JK = value;
                if (this._txtINDSRTL_JK != null)
                {
                    this._txtINDSRTL_JK.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCOMM_PROD
        {
            get
            {
                return this._txtCOMM_PROD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_JK_TextChanged);
                if (this._txtCOMM_PROD != null)
                {
                    this._txtCOMM_PROD.TextChanged -= eventHandler;
                }

                this._txtCOMM_PROD = value;
                if (this._txtCOMM_PROD != null)
                {
                    this._txtCOMM_PROD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return this._Label453;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label453 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHOUSING_PROJECT
        {
            get
            {
                return this._txtHOUSING_PROJECT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtINDSRTL_JK_TextChanged);
                if (this._txtHOUSING_PROJECT != null)
                {
                    this._txtHOUSING_PROJECT.TextChanged -= eventHandler;
                }

                this._txtHOUSING_PROJECT = value;
                if (this._txtHOUSING_PROJECT != null)
                {
                    this._txtHOUSING_PROJECT.TextChanged += eventHandler;
                }
            }
        }
    }
}
