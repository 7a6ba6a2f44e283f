using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label130 { get { return _Label130; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label130 = value; } }
        internal virtual System.Windows.Forms.Label Label164 { get { return _Label164; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label164 = value; } }
        internal virtual System.Windows.Forms.Label Label165 { get { return _Label165; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label165 = value; } }
        internal virtual System.Windows.Forms.Label Label180 { get { return _Label180; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label180 = value; } }
        internal virtual System.Windows.Forms.Label Label186 { get { return _Label186; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label186 = value; } }
        internal virtual System.Windows.Forms.Label Label187 { get { return _Label187; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label187 = value; } }
        internal virtual System.Windows.Forms.Label Label189 { get { return _Label189; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label189 = value; } }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread10 { get { return _FpSpread10; } [MethodImpl(MethodImplOptions.Synchronized)] set { _FpSpread10 = value; } }
        internal virtual System.Windows.Forms.Label Label193 { get { return _Label193; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label193 = value; } }
        internal virtual System.Windows.Forms.Label Label194 { get { return _Label194; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label194 = value; } }
        internal virtual System.Windows.Forms.Label Label201 { get { return _Label201; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label201 = value; } }
        internal virtual System.Windows.Forms.Label Label220 { get { return _Label220; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label220 = value; } }
        internal virtual System.Windows.Forms.Label Label223 { get { return _Label223; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label223 = value; } }
        internal virtual System.Windows.Forms.Label Label224 { get { return _Label224; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label224 = value; } }
        internal virtual System.Windows.Forms.Label Label225 { get { return _Label225; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label225 = value; } }
        internal virtual System.Windows.Forms.Label Label226 { get { return _Label226; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label226 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox2 { get { return _MaskedTextBox2; } [MethodImpl(MethodImplOptions.Synchronized)] set { _MaskedTextBox2 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox3 { get { return _MaskedTextBox3; } [MethodImpl(MethodImplOptions.Synchronized)] set { _MaskedTextBox3 = value; } }
        internal virtual System.Windows.Forms.Label Label229 { get { return _Label229; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label229 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton3 { get { return _RadioButton3; } [MethodImpl(MethodImplOptions.Synchronized)] set { _RadioButton3 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton4 { get { return _RadioButton4; } [MethodImpl(MethodImplOptions.Synchronized)] set { _RadioButton4 = value; } }
        internal virtual System.Windows.Forms.Label Label307 { get { return _Label307; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label307 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox10 { get { return _ComboBox10; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox10 = value; } }
        internal virtual System.Windows.Forms.Label Label308 { get { return _Label308; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label308 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton5 { get { return _RadioButton5; } [MethodImpl(MethodImplOptions.Synchronized)] set { _RadioButton5 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton6 { get { return _RadioButton6; } [MethodImpl(MethodImplOptions.Synchronized)] set { _RadioButton6 = value; } }
        internal virtual System.Windows.Forms.Label Label309 { get { return _Label309; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label309 = value; } }
        internal virtual System.Windows.Forms.Label Label310 { get { return _Label310; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label310 = value; } }
        internal virtual System.Windows.Forms.Label Label311 { get { return _Label311; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label311 = value; } }
        internal virtual System.Windows.Forms.Label Label312 { get { return _Label312; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label312 = value; } }
        internal virtual System.Windows.Forms.Label Label313 { get { return _Label313; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label313 = value; } }
        internal virtual System.Windows.Forms.Label Label314 { get { return _Label314; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label314 = value; } }
        internal virtual System.Windows.Forms.Label Label315 { get { return _Label315; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label315 = value; } }
        internal virtual System.Windows.Forms.Label Label316 { get { return _Label316; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label316 = value; } }
        internal virtual System.Windows.Forms.Label Label317 { get { return _Label317; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label317 = value; } }
        internal virtual System.Windows.Forms.Label Label318 { get { return _Label318; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label318 = value; } }
        internal virtual System.Windows.Forms.Label Label319 { get { return _Label319; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label319 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox11 { get { return _ComboBox11; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox11 = value; } }
        internal virtual System.Windows.Forms.Label Label320 { get { return _Label320; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label320 = value; } }
        internal virtual System.Windows.Forms.Label Label321 { get { return _Label321; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label321 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox4 { get { return _MaskedTextBox4; } [MethodImpl(MethodImplOptions.Synchronized)] set { _MaskedTextBox4 = value; } }
        internal virtual System.Windows.Forms.Label Label322 { get { return _Label322; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label322 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox12 { get { return _ComboBox12; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox12 = value; } }
        internal virtual System.Windows.Forms.Label Label323 { get { return _Label323; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label323 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox13 { get { return _ComboBox13; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox13 = value; } }
        internal virtual System.Windows.Forms.Label Label324 { get { return _Label324; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label324 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox5 { get { return _MaskedTextBox5; } [MethodImpl(MethodImplOptions.Synchronized)] set { _MaskedTextBox5 = value; } }
        internal virtual System.Windows.Forms.Label Label325 { get { return _Label325; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label325 = value; } }
        internal virtual System.Windows.Forms.Label Label326 { get { return _Label326; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label326 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox14 { get { return _ComboBox14; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox14 = value; } }
        internal virtual System.Windows.Forms.Label Label327 { get { return _Label327; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label327 = value; } }
        internal virtual System.Windows.Forms.Label Label328 { get { return _Label328; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label328 = value; } }
        internal virtual System.Windows.Forms.Label Label329 { get { return _Label329; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label329 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox15 { get { return _ComboBox15; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox15 = value; } }
        internal virtual System.Windows.Forms.Label Label330 { get { return _Label330; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label330 = value; } }
        internal virtual System.Windows.Forms.Label Label331 { get { return _Label331; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label331 = value; } }
        internal virtual System.Windows.Forms.Label Label332 { get { return _Label332; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label332 = value; } }
        internal virtual System.Windows.Forms.Label Label333 { get { return _Label333; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label333 = value; } }
        internal virtual System.Windows.Forms.Label Label334 { get { return _Label334; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label334 = value; } }
        internal virtual System.Windows.Forms.Label Label335 { get { return _Label335; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label335 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox6 { get { return _MaskedTextBox6; } [MethodImpl(MethodImplOptions.Synchronized)] set { _MaskedTextBox6 = value; } }
        internal virtual System.Windows.Forms.Label Label336 { get { return _Label336; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label336 = value; } }
        internal virtual System.Windows.Forms.Label Label337 { get { return _Label337; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label337 = value; } }
        internal virtual System.Windows.Forms.Label Label338 { get { return _Label338; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label338 = value; } }
        internal virtual System.Windows.Forms.Label Label339 { get { return _Label339; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label339 = value; } }
        internal virtual System.Windows.Forms.Label Label340 { get { return _Label340; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label340 = value; } }
        internal virtual System.Windows.Forms.Label Label341 { get { return _Label341; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label341 = value; } }
        internal virtual System.Windows.Forms.Label Label342 { get { return _Label342; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label342 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox16 { get { return _ComboBox16; } [MethodImpl(MethodImplOptions.Synchronized)] set { _ComboBox16 = value; } }
        internal virtual System.Windows.Forms.Label Label343 { get { return _Label343; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label343 = value; } }
        internal virtual System.Windows.Forms.Label Label344 { get { return _Label344; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label344 = value; } }
        internal virtual System.Windows.Forms.Label Label345 { get { return _Label345; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label345 = value; } }
        internal virtual System.Windows.Forms.Label Label346 { get { return _Label346; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label346 = value; } }
        internal virtual System.Windows.Forms.Label Label347 { get { return _Label347; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label347 = value; } }
        internal virtual System.Windows.Forms.Label Label348 { get { return _Label348; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label348 = value; } }

        internal virtual System.Windows.Forms.ComboBox txtAuditorName
        {
            get
            {
                return _txtAuditorName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAuditorName_SelectedIndexChanged;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged -= eventHandler;
                }

                _txtAuditorName = value;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAccountant { get { return _cboAccountant; } [MethodImpl(MethodImplOptions.Synchronized)] set { _cboAccountant = value; } }
    }
}
