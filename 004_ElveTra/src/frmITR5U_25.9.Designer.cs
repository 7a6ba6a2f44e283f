using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label130;
        internal virtual System.Windows.Forms.Label Label130 { get => _Label130; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label130 = value; }
        private System.Windows.Forms.Label _Label164;
        internal virtual System.Windows.Forms.Label Label164 { get => _Label164; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label164 = value; }
        private System.Windows.Forms.Label _Label165;
        internal virtual System.Windows.Forms.Label Label165 { get => _Label165; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label165 = value; }
        private System.Windows.Forms.Label _Label180;
        internal virtual System.Windows.Forms.Label Label180 { get => _Label180; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label180 = value; }
        private System.Windows.Forms.Label _Label186;
        internal virtual System.Windows.Forms.Label Label186 { get => _Label186; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label186 = value; }
        private System.Windows.Forms.Label _Label187;
        internal virtual System.Windows.Forms.Label Label187 { get => _Label187; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label187 = value; }
        private System.Windows.Forms.Label _Label189;
        internal virtual System.Windows.Forms.Label Label189 { get => _Label189; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label189 = value; }
        private FarPoint.Win.Spread.FpSpread _FpSpread10;
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread10 { get => _FpSpread10; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _FpSpread10 = value; }
        private System.Windows.Forms.Label _Label193;
        internal virtual System.Windows.Forms.Label Label193 { get => _Label193; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label193 = value; }
        private System.Windows.Forms.Label _Label194;
        internal virtual System.Windows.Forms.Label Label194 { get => _Label194; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label194 = value; }
        private System.Windows.Forms.Label _Label201;
        internal virtual System.Windows.Forms.Label Label201 { get => _Label201; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label201 = value; }
        private System.Windows.Forms.Label _Label220;
        internal virtual System.Windows.Forms.Label Label220 { get => _Label220; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label220 = value; }
        private System.Windows.Forms.Label _Label223;
        internal virtual System.Windows.Forms.Label Label223 { get => _Label223; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label223 = value; }
        private System.Windows.Forms.Label _Label224;
        internal virtual System.Windows.Forms.Label Label224 { get => _Label224; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label224 = value; }
        private System.Windows.Forms.Label _Label225;
        internal virtual System.Windows.Forms.Label Label225 { get => _Label225; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label225 = value; }
        private System.Windows.Forms.Label _Label226;
        internal virtual System.Windows.Forms.Label Label226 { get => _Label226; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label226 = value; }
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox2;
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox2 { get => _MaskedTextBox2; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _MaskedTextBox2 = value; }
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox3;
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox3 { get => _MaskedTextBox3; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _MaskedTextBox3 = value; }
        private System.Windows.Forms.Label _Label229;
        internal virtual System.Windows.Forms.Label Label229 { get => _Label229; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label229 = value; }
        private System.Windows.Forms.RadioButton _RadioButton3;
        internal virtual System.Windows.Forms.RadioButton RadioButton3 { get => _RadioButton3; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _RadioButton3 = value; }
        private System.Windows.Forms.RadioButton _RadioButton4;
        internal virtual System.Windows.Forms.RadioButton RadioButton4 { get => _RadioButton4; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _RadioButton4 = value; }
        private System.Windows.Forms.Label _Label307;
        internal virtual System.Windows.Forms.Label Label307 { get => _Label307; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label307 = value; }
        private System.Windows.Forms.ComboBox _ComboBox10;
        internal virtual System.Windows.Forms.ComboBox ComboBox10 { get => _ComboBox10; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox10 = value; }
        private System.Windows.Forms.Label _Label308;
        internal virtual System.Windows.Forms.Label Label308 { get => _Label308; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label308 = value; }
        private System.Windows.Forms.RadioButton _RadioButton5;
        internal virtual System.Windows.Forms.RadioButton RadioButton5 { get => _RadioButton5; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _RadioButton5 = value; }
        private System.Windows.Forms.RadioButton _RadioButton6;
        internal virtual System.Windows.Forms.RadioButton RadioButton6 { get => _RadioButton6; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _RadioButton6 = value; }
        private System.Windows.Forms.Label _Label309;
        internal virtual System.Windows.Forms.Label Label309 { get => _Label309; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label309 = value; }
        private System.Windows.Forms.Label _Label310;
        internal virtual System.Windows.Forms.Label Label310 { get => _Label310; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label310 = value; }
        private System.Windows.Forms.Label _Label311;
        internal virtual System.Windows.Forms.Label Label311 { get => _Label311; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label311 = value; }
        private System.Windows.Forms.Label _Label312;
        internal virtual System.Windows.Forms.Label Label312 { get => _Label312; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label312 = value; }
        private System.Windows.Forms.Label _Label313;
        internal virtual System.Windows.Forms.Label Label313 { get => _Label313; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label313 = value; }
        private System.Windows.Forms.Label _Label314;
        internal virtual System.Windows.Forms.Label Label314 { get => _Label314; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label314 = value; }
        private System.Windows.Forms.Label _Label315;
        internal virtual System.Windows.Forms.Label Label315 { get => _Label315; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label315 = value; }
        private System.Windows.Forms.Label _Label316;
        internal virtual System.Windows.Forms.Label Label316 { get => _Label316; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label316 = value; }
        private System.Windows.Forms.Label _Label317;
        internal virtual System.Windows.Forms.Label Label317 { get => _Label317; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label317 = value; }
        private System.Windows.Forms.Label _Label318;
        internal virtual System.Windows.Forms.Label Label318 { get => _Label318; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label318 = value; }
        private System.Windows.Forms.Label _Label319;
        internal virtual System.Windows.Forms.Label Label319 { get => _Label319; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label319 = value; }
        private System.Windows.Forms.ComboBox _ComboBox11;
        internal virtual System.Windows.Forms.ComboBox ComboBox11 { get => _ComboBox11; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox11 = value; }
        private System.Windows.Forms.Label _Label320;
        internal virtual System.Windows.Forms.Label Label320 { get => _Label320; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label320 = value; }
        private System.Windows.Forms.Label _Label321;
        internal virtual System.Windows.Forms.Label Label321 { get => _Label321; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label321 = value; }
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox4;
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox4 { get => _MaskedTextBox4; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _MaskedTextBox4 = value; }
        private System.Windows.Forms.Label _Label322;
        internal virtual System.Windows.Forms.Label Label322 { get => _Label322; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label322 = value; }
        private System.Windows.Forms.ComboBox _ComboBox12;
        internal virtual System.Windows.Forms.ComboBox ComboBox12 { get => _ComboBox12; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox12 = value; }
        private System.Windows.Forms.Label _Label323;
        internal virtual System.Windows.Forms.Label Label323 { get => _Label323; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label323 = value; }
        private System.Windows.Forms.ComboBox _ComboBox13;
        internal virtual System.Windows.Forms.ComboBox ComboBox13 { get => _ComboBox13; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox13 = value; }
        private System.Windows.Forms.Label _Label324;
        internal virtual System.Windows.Forms.Label Label324 { get => _Label324; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label324 = value; }
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox5;
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox5 { get => _MaskedTextBox5; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _MaskedTextBox5 = value; }
        private System.Windows.Forms.Label _Label325;
        internal virtual System.Windows.Forms.Label Label325 { get => _Label325; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label325 = value; }
        private System.Windows.Forms.Label _Label326;
        internal virtual System.Windows.Forms.Label Label326 { get => _Label326; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label326 = value; }
        private System.Windows.Forms.ComboBox _ComboBox14;
        internal virtual System.Windows.Forms.ComboBox ComboBox14 { get => _ComboBox14; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox14 = value; }
        private System.Windows.Forms.Label _Label327;
        internal virtual System.Windows.Forms.Label Label327 { get => _Label327; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label327 = value; }
        private System.Windows.Forms.Label _Label328;
        internal virtual System.Windows.Forms.Label Label328 { get => _Label328; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label328 = value; }
        private System.Windows.Forms.Label _Label329;
        internal virtual System.Windows.Forms.Label Label329 { get => _Label329; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label329 = value; }
        private System.Windows.Forms.ComboBox _ComboBox15;
        internal virtual System.Windows.Forms.ComboBox ComboBox15 { get => _ComboBox15; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox15 = value; }
        private System.Windows.Forms.Label _Label330;
        internal virtual System.Windows.Forms.Label Label330 { get => _Label330; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label330 = value; }
        private System.Windows.Forms.Label _Label331;
        internal virtual System.Windows.Forms.Label Label331 { get => _Label331; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label331 = value; }
        private System.Windows.Forms.Label _Label332;
        internal virtual System.Windows.Forms.Label Label332 { get => _Label332; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label332 = value; }
        private System.Windows.Forms.Label _Label333;
        internal virtual System.Windows.Forms.Label Label333 { get => _Label333; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label333 = value; }
        private System.Windows.Forms.Label _Label334;
        internal virtual System.Windows.Forms.Label Label334 { get => _Label334; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label334 = value; }
        private System.Windows.Forms.Label _Label335;
        internal virtual System.Windows.Forms.Label Label335 { get => _Label335; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label335 = value; }
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox6;
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox6 { get => _MaskedTextBox6; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _MaskedTextBox6 = value; }
        private System.Windows.Forms.Label _Label336;
        internal virtual System.Windows.Forms.Label Label336 { get => _Label336; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label336 = value; }
        private System.Windows.Forms.Label _Label337;
        internal virtual System.Windows.Forms.Label Label337 { get => _Label337; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label337 = value; }
        private System.Windows.Forms.Label _Label338;
        internal virtual System.Windows.Forms.Label Label338 { get => _Label338; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label338 = value; }
        private System.Windows.Forms.Label _Label339;
        internal virtual System.Windows.Forms.Label Label339 { get => _Label339; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label339 = value; }
        private System.Windows.Forms.Label _Label340;
        internal virtual System.Windows.Forms.Label Label340 { get => _Label340; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label340 = value; }
        private System.Windows.Forms.Label _Label341;
        internal virtual System.Windows.Forms.Label Label341 { get => _Label341; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label341 = value; }
        private System.Windows.Forms.Label _Label342;
        internal virtual System.Windows.Forms.Label Label342 { get => _Label342; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label342 = value; }
        private System.Windows.Forms.ComboBox _ComboBox16;
        internal virtual System.Windows.Forms.ComboBox ComboBox16 { get => _ComboBox16; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _ComboBox16 = value; }
        private System.Windows.Forms.Label _Label343;
        internal virtual System.Windows.Forms.Label Label343 { get => _Label343; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label343 = value; }
        private System.Windows.Forms.Label _Label344;
        internal virtual System.Windows.Forms.Label Label344 { get => _Label344; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label344 = value; }
        private System.Windows.Forms.Label _Label345;
        internal virtual System.Windows.Forms.Label Label345 { get => _Label345; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label345 = value; }
        private System.Windows.Forms.Label _Label346;
        internal virtual System.Windows.Forms.Label Label346 { get => _Label346; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label346 = value; }
        private System.Windows.Forms.Label _Label347;
        internal virtual System.Windows.Forms.Label Label347 { get => _Label347; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label347 = value; }
        private System.Windows.Forms.Label _Label348;
        internal virtual System.Windows.Forms.Label Label348 { get => _Label348; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label348 = value; }
        private System.Windows.Forms.ComboBox _txtAuditorName;

        internal virtual System.Windows.Forms.ComboBox txtAuditorName
        {
            get => _txtAuditorName;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtAuditorName_SelectedIndexChanged);
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged -= value2;
                }

                _txtAuditorName = value;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += value2;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboAccountant;
        internal virtual System.Windows.Forms.ComboBox cboAccountant { get => _cboAccountant; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _cboAccountant = value; }
    }
}
