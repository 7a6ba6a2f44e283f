using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using FarPoint.CalcEngine;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{

        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtELgAmtDonationC_TextChanged = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged -= withEventsField__txtELgAmtDonationC_TextChanged;
                }
                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged += withEventsField__txtELgAmtDonationC_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAmtDonationC_TextChanged = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= withEventsField__txtAmtDonationC_TextChanged;
                }
                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += withEventsField__txtAmtDonationC_TextChanged;
                }
            }
        }

        internal virtual TextBox txtCashDonationB
        {
            get
            {
                return _txtCashDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtCashDonationB_TextChanged = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= withEventsField__txtCashDonationB_TextChanged;
                }
                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += withEventsField__txtCashDonationB_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOthDonationB
        {
            get
            {
                return _txtOthDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOthDonationB_TextChanged = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= withEventsField__txtOthDonationB_TextChanged;
                }
                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += withEventsField__txtOthDonationB_TextChanged;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationB
        {
            get
            {
                return _txtELgAmtDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtELgAmtDonationB_TextChanged = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= withEventsField__txtELgAmtDonationB_TextChanged;
                }
                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += withEventsField__txtELgAmtDonationB_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAmtDonationB_TextChanged = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= withEventsField__txtAmtDonationB_TextChanged;
                }
                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += withEventsField__txtAmtDonationB_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOthDonationA
        {
            get
            {
                return _txtOthDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOthDonationA_TextChanged = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= withEventsField__txtOthDonationA_TextChanged;
                }
                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += withEventsField__txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual TextBox txtCashDonationA
        {
            get
            {
                return _txtCashDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtCashDonationA_TextChanged = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= withEventsField__txtCashDonationA_TextChanged;
                }
                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += withEventsField__txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationA
        {
            get
            {
                return _txtELgAmtDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtELgAmtDonationA_TextChanged = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= withEventsField__txtELgAmtDonationA_TextChanged;
                }
                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += withEventsField__txtELgAmtDonationA_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAmtDonationA_TextChanged = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= withEventsField__txtAmtDonationA_TextChanged;
                }
                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += withEventsField__txtAmtDonationA_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalOthDonat80G
        {
            get
            {
                return _txtTotalOthDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txtTotalOthDonat80G = value;
            }
        }

        internal virtual TextBox txtTotalCashDonat80G
        {
            get
            {
                return _txtTotalCashDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOthDonationD_TextChanged = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged -= withEventsField__txtOthDonationD_TextChanged;
                }
                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged += withEventsField__txtOthDonationD_TextChanged;
                }
            }
        }

        internal virtual TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtCashDonationd_TextChanged = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged -= withEventsField__txtCashDonationd_TextChanged;
                }
                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged += withEventsField__txtCashDonationd_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalElgDonation
        {
            get
            {
                return _txtTotalElgDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txtTotalElgDonation = value;
            }
        }

        internal virtual TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtELgAmtDonationD_TextChanged = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= withEventsField__txtELgAmtDonationD_TextChanged;
                }
                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += withEventsField__txtELgAmtDonationD_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txtTotalDonations = value;
            }
        }

        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAmtDonationD_TextChanged = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= withEventsField__txtAmtDonationD_TextChanged;
                }
                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += withEventsField__txtAmtDonationD_TextChanged;
                }
            }
        }

        internal virtual FpSpread spr80RA
        {
            get
            {
                return _spr80RA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80RA_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80RA_EditChange);
                var withEventsField__spr80RA_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80RA_Advance);
                var withEventsField__spr80RA_Change = new FarPoint.Win.Spread.ChangeEventHandler(spr80RA_Change);
                var withEventsField__spr80RA_Leave = new System.EventHandler(spr80RA_Leave);
                var withEventsField__spr80RA_Enter = new System.EventHandler(spr80RA_Enter);
                var withEventsField__spr80RA_MouseDown = new MouseEventHandler(spr80RA_MouseDown);
                if (_spr80RA != null)
                {
                    _spr80RA.EditChange -= withEventsField__spr80RA_EditChange;
                    _spr80RA.Advance -= withEventsField__spr80RA_Advance;
                    _spr80RA.Change -= withEventsField__spr80RA_Change;
                    ((Control)_spr80RA).Leave -= withEventsField__spr80RA_Leave;
                    ((Control)_spr80RA).Enter -= withEventsField__spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown -= withEventsField__spr80RA_MouseDown;
                }
                _spr80RA = value;
                if (_spr80RA != null)
                {
                    _spr80RA.EditChange += withEventsField__spr80RA_EditChange;
                    _spr80RA.Advance += withEventsField__spr80RA_Advance;
                    _spr80RA.Change += withEventsField__spr80RA_Change;
                    ((Control)_spr80RA).Leave += withEventsField__spr80RA_Leave;
                    ((Control)_spr80RA).Enter += withEventsField__spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown += withEventsField__spr80RA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
        {
            get
            {
                return _spr80RA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _spr80RA_Sheet1 = value;
            }
        }

        internal virtual TextBox txt80RAOthMode
        {
            get
            {
                return _txt80RAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80RAOthMode = value;
            }
        }

        internal virtual TextBox txt80RACash
        {
            get
            {
                return _txt80RACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80RACash = value;
            }
        }

        internal virtual TextBox txt80RAEligibleDon
        {
            get
            {
                return _txt80RAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80RAEligibleDon = value;
            }
        }

        internal virtual TextBox txt80RADonation
        {
            get
            {
                return _txt80RADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80RADonation = value;
            }
        }

        internal virtual Label Label174
        {
            get
            {
                return _Label174;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label174 = value;
            }
        }

        internal virtual TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80GGAOthMode = value;
            }
        }

        internal virtual TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80GGACash = value;
            }
        }

        internal virtual TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80GGAEligibleDon = value;
            }
        }

        internal virtual TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txt80GGADonation = value;
            }
        }

        internal virtual Label Label269
        {
            get
            {
                return _Label269;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label269 = value;
            }
        }

        internal virtual FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80GGA_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGA_Advance);
                var withEventsField__spr80GGA_Change = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGA_Change);
                var withEventsField__spr80GGA_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GGA_EditChange);
                var withEventsField__spr80GGA_MouseDown = new MouseEventHandler(spr80GGA_MouseDown);
                var withEventsField__spr80GGA_Enter = new System.EventHandler(spr80GGA_Enter);
                var withEventsField__spr80GGA_Leave = new System.EventHandler(spr80GGA_Leave);
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= withEventsField__spr80GGA_Advance;
                    _spr80GGA.Change -= withEventsField__spr80GGA_Change;
                    _spr80GGA.EditChange -= withEventsField__spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown -= withEventsField__spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter -= withEventsField__spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave -= withEventsField__spr80GGA_Leave;
                }
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance += withEventsField__spr80GGA_Advance;
                    _spr80GGA.Change += withEventsField__spr80GGA_Change;
                    _spr80GGA.EditChange += withEventsField__spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown += withEventsField__spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter += withEventsField__spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave += withEventsField__spr80GGA_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _spr80GGA_Sheet1 = value;
            }
        }

        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label186 = value;
            }
        }

        internal virtual Label Label187
        {
            get
            {
                return _Label187;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label187 = value;
            }
        }

        internal virtual TextBox txtNetAgriIncRelateToRule7
        {
            get
            {
                return _txtNetAgriIncRelateToRule7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtNetAgriIncRelateToRule7_TextChanged = new System.EventHandler(txtGrossAgri_TextChanged);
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

        internal virtual Label Label188
        {
            get
            {
                return _Label188;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label188 = value;
            }
        }

        internal virtual TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExemptPass_TextChanged = new EventHandler(txtInterestExmptIncome_TextChanged);
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged -= withEventsField__txtExemptPass_TextChanged;
                }
                _txtExemptPass = value;
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged += withEventsField__txtExemptPass_TextChanged;
                }
            }
        }

        internal virtual TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExemptDTAA_TextChanged = new EventHandler(txtInterestExmptIncome_TextChanged);
                var withEventsField__txtExemptDTAA_TextChanged1 = new EventHandler(txtInterestExmptIncome_TextChanged);
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged -= withEventsField__txtExemptDTAA_TextChanged;
                    _txtExemptDTAA.TextChanged -= withEventsField__txtExemptDTAA_TextChanged1;
                }
                _txtExemptDTAA = value;
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged += withEventsField__txtExemptDTAA_TextChanged;
                    _txtExemptDTAA.TextChanged += withEventsField__txtExemptDTAA_TextChanged1;
                }
            }
        }

        internal virtual FpSpread sprEmtDTAA
        {
            get
            {
                return _sprEmtDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprEmtDTAA_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprEmtDTAA_Change);
                var withEventsField__sprEmtDTAA_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprEmtDTAA_ComboCloseUp);
                var withEventsField__sprEmtDTAA_Leave = new System.EventHandler(sprEmtDTAA_Leave);
                var withEventsField__sprEmtDTAA_Enter = new System.EventHandler(sprEmtDTAA_Enter);
                var withEventsField__sprEmtDTAA_MouseDown = new MouseEventHandler(sprEmtDTAA_MouseDown);
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change -= withEventsField__sprEmtDTAA_Change;
                    _sprEmtDTAA.ComboCloseUp -= withEventsField__sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave -= withEventsField__sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter -= withEventsField__sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown -= withEventsField__sprEmtDTAA_MouseDown;
                }
                _sprEmtDTAA = value;
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change += withEventsField__sprEmtDTAA_Change;
                    _sprEmtDTAA.ComboCloseUp += withEventsField__sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave += withEventsField__sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter += withEventsField__sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown += withEventsField__sprEmtDTAA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            get
            {
                return _sprEmtDTAA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _sprEmtDTAA_Sheet1 = value;
            }
        }

        internal virtual Label Label189
        {
            get
            {
                return _Label189;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label189 = value;
            }
        }

        internal virtual FpSpread sprEIagri
        {
            get
            {
                return _sprEIagri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprEIagri_Leave = new System.EventHandler(sprEIagri_Leave);
                var withEventsField__sprEIagri_Enter = new System.EventHandler(sprEIagri_Enter);
                var withEventsField__sprEIagri_MouseDown = new MouseEventHandler(sprEIagri_MouseDown);
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave -= withEventsField__sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter -= withEventsField__sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown -= withEventsField__sprEIagri_MouseDown;
                }
                _sprEIagri = value;
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave += withEventsField__sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter += withEventsField__sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown += withEventsField__sprEIagri_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            get
            {
                return _sprEIagri_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _sprEIagri_Sheet1 = value;
            }
        }

        internal virtual Label Label193
        {
            get
            {
                return _Label193;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _Label193 = value;
            }
        }

        internal virtual FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprOtherExemptDetails_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprOtherExemptDetails_Advance);
                var withEventsField__sprOtherExemptDetails_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprOtherExemptDetails_Change);
                var withEventsField__sprOtherExemptDetails_Leave = new System.EventHandler(sprOtherExemptDetails_Leave);
                var withEventsField__sprOtherExemptDetails_Enter = new System.EventHandler(sprOtherExemptDetails_Enter);
                var withEventsField__sprOtherExemptDetails_MouseDown = new MouseEventHandler(sprOtherExemptDetails_MouseDown);
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance -= withEventsField__sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change -= withEventsField__sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave -= withEventsField__sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter -= withEventsField__sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown -= withEventsField__sprOtherExemptDetails_MouseDown;
                }
                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += withEventsField__sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change += withEventsField__sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave += withEventsField__sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter += withEventsField__sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown += withEventsField__sprOtherExemptDetails_MouseDown;
                }
            }
        }
	}
}
