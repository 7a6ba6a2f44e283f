using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
    public partial class frmITR1_26 : System.Windows.Forms.Form
	{
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
        {
            get { return _sprTDS26QC; }
            set
            {
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= sprTDS26QC_Change;
                    ((System.Windows.Forms.Control)_sprTDS26QC).MouseDown -= sprTDS26QC_MouseDown;
                    _sprTDS26QC.Advance -= sprTDS26QC_Advance;
                }
                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change += sprTDS26QC_Change;
                    ((System.Windows.Forms.Control)_sprTDS26QC).MouseDown += sprTDS26QC_MouseDown;
                    _sprTDS26QC.Advance += sprTDS26QC_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
        {
            get { return _sprTDS26QC_Sheet1; }
            set { _sprTDS26QC_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTDS26QC
        {
            get { return _txtTDS26QC; }
            set { _txtTDS26QC = value; }
        }

        internal virtual System.Windows.Forms.Label Label158
        {
            get { return _Label158; }
            set { _Label158 = value; }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get { return _Label25; }
            set { _Label25 = value; }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get { return _Label26; }
            set { _Label26 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get { return _cboCapacity; }
            set { _cboCapacity = value; }
        }

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get { return _btnSaveToComputation; }
            set
            {
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= btnSaveToComputation_Click;
                }
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += btnSaveToComputation_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label30
        {
            get { return _Label30; }
            set { _Label30 = value; }
        }

        internal virtual System.Windows.Forms.Label Label85
        {
            get { return _Label85; }
            set { _Label85 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iiDed
        {
            get { return _txtSal16iiDed; }
            set
            {
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged += txtSalNet_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iiiDed
        {
            get { return _txtSal16iiiDed; }
            set
            {
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged += txtSalNet_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label95
        {
            get { return _Label95; }
            set { _Label95 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSalNet
        {
            get { return _txtSalNet; }
            set
            {
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSalNet = value;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged += txtSalNet_TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            get { return _sprSalAllowance; }
            set
            {
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change -= sprSalAllowance_Change;
                    ((System.Windows.Forms.Control)_sprSalAllowance).Enter -= sprSalAllowance_Enter;
                    ((System.Windows.Forms.Control)_sprSalAllowance).Leave -= sprSalAllowance_Leave;
                    ((System.Windows.Forms.Control)_sprSalAllowance).MouseDown -= sprSalAllowance_MouseDown;
                    _sprSalAllowance.Advance -= sprSalAllowance_Advance;
                }
                _sprSalAllowance = value;
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change += sprSalAllowance_Change;
                    ((System.Windows.Forms.Control)_sprSalAllowance).Enter += sprSalAllowance_Enter;
                    ((System.Windows.Forms.Control)_sprSalAllowance).Leave += sprSalAllowance_Leave;
                    ((System.Windows.Forms.Control)_sprSalAllowance).MouseDown += sprSalAllowance_MouseDown;
                    _sprSalAllowance.Advance += sprSalAllowance_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            get { return _sprSalAllowance_Sheet1; }
            set { _sprSalAllowance_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get { return _txtOthDonationA; }
            set
            {
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            get { return _txtCashDonationA; }
            set
            {
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            get { return _txtCashDonationB; }
            set
            {
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            get { return _txtOthDonationB; }
            set
            {
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get { return _txtOthDonationC; }
            set
            {
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get { return _txtCashDonationC; }
            set
            {
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get { return _txtTotalOthDonat80G; }
            set { _txtTotalOthDonat80G = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get { return _txtTotalCashDonat80G; }
            set { _txtTotalCashDonat80G = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            get { return _txtOthDonationD; }
            set
            {
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            get { return _txtCashDonationd; }
            set
            {
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage9
        {
            get { return _TabPage9; }
            set { _TabPage9 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            set
            {
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= spr80GGA_Advance;
                    _spr80GGA.Change -= spr80GGA_Change;
                    _spr80GGA.EditChange -= spr80GGA_EditChange;
                    ((System.Windows.Forms.Control)_spr80GGA).MouseDown -= spr80GGA_MouseDown;
                }
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance += spr80GGA_Advance;
                    _spr80GGA.Change += spr80GGA_Change;
                    _spr80GGA.EditChange += spr80GGA_EditChange;
                    ((System.Windows.Forms.Control)_spr80GGA).MouseDown += spr80GGA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get { return _spr80GGA_Sheet1; }
            set { _spr80GGA_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label65
        {
            get { return _Label65; }
            set { _Label65 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get { return _txt80GGAOthMode; }
            set { _txt80GGAOthMode = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get { return _txt80GGACash; }
            set { _txt80GGACash = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get { return _txt80GGAEligibleDon; }
            set { _txt80GGAEligibleDon = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get { return _txt80GGADonation; }
            set { _txt80GGADonation = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get { return _cboReturnType; }
            set { _cboReturnType = value; }
        }

        internal virtual System.Windows.Forms.Label Label22
        {
            get { return _Label22; }
            set { _Label22 = value; }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            get { return _LinkLabel1; }
            set { _LinkLabel1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label75
        {
            get { return _Label75; }
            set { _Label75 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            get { return _cboElectric; }
            set { _cboElectric = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get { return _cboTravelExpenses; }
            set { _cboTravelExpenses = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            get { return _txtElectric; }
            set { _txtElectric = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            get { return _txtTravelExpenses; }
            set { _txtTravelExpenses = value; }
        }

        internal virtual System.Windows.Forms.Label Label103
        {
            get { return _Label103; }
            set { _Label103 = value; }
        }

        internal virtual System.Windows.Forms.Label Label27
        {
            get { return _Label27; }
            set { _Label27 = value; }
        }

        internal virtual System.Windows.Forms.Label Label91
        {
            get { return _Label91; }
            set { _Label91 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            get { return _cboSevenProvo; }
            set
            {
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= cboSevenProvo_SelectedIndexChanged;
                }
                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += cboSevenProvo_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label87
        {
            get { return _Label87; }
            set { _Label87 = value; }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get { return _Label70; }
            set { _Label70 = value; }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get { return _Label113; }
            set { _Label113 = value; }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get { return _Label114; }
            set { _Label114 = value; }
        }

        internal virtual System.Windows.Forms.Label Label107
        {
            get { return _Label107; }
            set { _Label107 = value; }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            get { return _Label79; }
            set { _Label79 = value; }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get { return _Label74; }
            set { _Label74 = value; }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get { return _Label115; }
            set { _Label115 = value; }
        }

        internal virtual System.Windows.Forms.Label Label116
        {
            get { return _Label116; }
            set { _Label116 = value; }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            get { return _Label117; }
            set { _Label117 = value; }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            get { return _Label118; }
            set { _Label118 = value; }
        }

        internal virtual System.Windows.Forms.Label Label119
        {
            get { return _Label119; }
            set { _Label119 = value; }
        }
	}
	
}
