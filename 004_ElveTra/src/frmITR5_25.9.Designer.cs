namespace ElveTra
{
    public partial class frmITR5_25 : global::System.Windows.Forms.Form
    {

        #region "Windows Form Designer generated code "

        internal virtual System.Windows.Forms.Label Label130 { get { return _Label130; } set { _Label130 = value; } }
        internal virtual System.Windows.Forms.Label Label164 { get { return _Label164; } set { _Label164 = value; } }
        internal virtual System.Windows.Forms.Label Label165 { get { return _Label165; } set { _Label165 = value; } }
        internal virtual System.Windows.Forms.Label Label180 { get { return _Label180; } set { _Label180 = value; } }
        internal virtual System.Windows.Forms.Label Label186 { get { return _Label186; } set { _Label186 = value; } }
        internal virtual System.Windows.Forms.Label Label187 { get { return _Label187; } set { _Label187 = value; } }
        internal virtual System.Windows.Forms.Label Label189 { get { return _Label189; } set { _Label189 = value; } }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread10 { get { return _FpSpread10; } set { _FpSpread10 = value; } }
        internal virtual System.Windows.Forms.Label Label193 { get { return _Label193; } set { _Label193 = value; } }
        internal virtual System.Windows.Forms.Label Label194 { get { return _Label194; } set { _Label194 = value; } }
        internal virtual System.Windows.Forms.Label Label201 { get { return _Label201; } set { _Label201 = value; } }
        internal virtual System.Windows.Forms.Label Label220 { get { return _Label220; } set { _Label220 = value; } }
        internal virtual System.Windows.Forms.Label Label223 { get { return _Label223; } set { _Label223 = value; } }
        internal virtual System.Windows.Forms.Label Label224 { get { return _Label224; } set { _Label224 = value; } }
        internal virtual System.Windows.Forms.Label Label225 { get { return _Label225; } set { _Label225 = value; } }
        internal virtual System.Windows.Forms.Label Label226 { get { return _Label226; } set { _Label226 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox2 { get { return _MaskedTextBox2; } set { _MaskedTextBox2 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox3 { get { return _MaskedTextBox3; } set { _MaskedTextBox3 = value; } }
        internal virtual System.Windows.Forms.Label Label229 { get { return _Label229; } set { _Label229 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton3 { get { return _RadioButton3; } set { _RadioButton3 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton4 { get { return _RadioButton4; } set { _RadioButton4 = value; } }
        internal virtual System.Windows.Forms.Label Label307 { get { return _Label307; } set { _Label307 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox10 { get { return _ComboBox10; } set { _ComboBox10 = value; } }
        internal virtual System.Windows.Forms.Label Label308 { get { return _Label308; } set { _Label308 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton5 { get { return _RadioButton5; } set { _RadioButton5 = value; } }
        internal virtual System.Windows.Forms.RadioButton RadioButton6 { get { return _RadioButton6; } set { _RadioButton6 = value; } }
        internal virtual System.Windows.Forms.Label Label309 { get { return _Label309; } set { _Label309 = value; } }
        internal virtual System.Windows.Forms.Label Label310 { get { return _Label310; } set { _Label310 = value; } }
        internal virtual System.Windows.Forms.Label Label311 { get { return _Label311; } set { _Label311 = value; } }
        internal virtual System.Windows.Forms.Label Label312 { get { return _Label312; } set { _Label312 = value; } }
        internal virtual System.Windows.Forms.Label Label313 { get { return _Label313; } set { _Label313 = value; } }
        internal virtual System.Windows.Forms.Label Label314 { get { return _Label314; } set { _Label314 = value; } }
        internal virtual System.Windows.Forms.Label Label315 { get { return _Label315; } set { _Label315 = value; } }
        internal virtual System.Windows.Forms.Label Label316 { get { return _Label316; } set { _Label316 = value; } }
        internal virtual System.Windows.Forms.Label Label317 { get { return _Label317; } set { _Label317 = value; } }
        internal virtual System.Windows.Forms.Label Label318 { get { return _Label318; } set { _Label318 = value; } }
        internal virtual System.Windows.Forms.Label Label319 { get { return _Label319; } set { _Label319 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox11 { get { return _ComboBox11; } set { _ComboBox11 = value; } }
        internal virtual System.Windows.Forms.Label Label320 { get { return _Label320; } set { _Label320 = value; } }
        internal virtual System.Windows.Forms.Label Label321 { get { return _Label321; } set { _Label321 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox4 { get { return _MaskedTextBox4; } set { _MaskedTextBox4 = value; } }
        internal virtual System.Windows.Forms.Label Label322 { get { return _Label322; } set { _Label322 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox12 { get { return _ComboBox12; } set { _ComboBox12 = value; } }
        internal virtual System.Windows.Forms.Label Label323 { get { return _Label323; } set { _Label323 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox13 { get { return _ComboBox13; } set { _ComboBox13 = value; } }
        internal virtual System.Windows.Forms.Label Label324 { get { return _Label324; } set { _Label324 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox5 { get { return _MaskedTextBox5; } set { _MaskedTextBox5 = value; } }
        internal virtual System.Windows.Forms.Label Label325 { get { return _Label325; } set { _Label325 = value; } }
        internal virtual System.Windows.Forms.Label Label326 { get { return _Label326; } set { _Label326 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox14 { get { return _ComboBox14; } set { _ComboBox14 = value; } }
        internal virtual System.Windows.Forms.Label Label327 { get { return _Label327; } set { _Label327 = value; } }
        internal virtual System.Windows.Forms.Label Label328 { get { return _Label328; } set { _Label328 = value; } }
        internal virtual System.Windows.Forms.Label Label329 { get { return _Label329; } set { _Label329 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox15 { get { return _ComboBox15; } set { _ComboBox15 = value; } }
        internal virtual System.Windows.Forms.Label Label330 { get { return _Label330; } set { _Label330 = value; } }
        internal virtual System.Windows.Forms.Label Label331 { get { return _Label331; } set { _Label331 = value; } }
        internal virtual System.Windows.Forms.Label Label332 { get { return _Label332; } set { _Label332 = value; } }
        internal virtual System.Windows.Forms.Label Label333 { get { return _Label333; } set { _Label333 = value; } }
        internal virtual System.Windows.Forms.Label Label334 { get { return _Label334; } set { _Label334 = value; } }
        internal virtual System.Windows.Forms.Label Label335 { get { return _Label335; } set { _Label335 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox6 { get { return _MaskedTextBox6; } set { _MaskedTextBox6 = value; } }
        internal virtual System.Windows.Forms.Label Label336 { get { return _Label336; } set { _Label336 = value; } }
        internal virtual System.Windows.Forms.Label Label337 { get { return _Label337; } set { _Label337 = value; } }
        internal virtual System.Windows.Forms.Label Label338 { get { return _Label338; } set { _Label338 = value; } }
        internal virtual System.Windows.Forms.Label Label339 { get { return _Label339; } set { _Label339 = value; } }
        internal virtual System.Windows.Forms.Label Label340 { get { return _Label340; } set { _Label340 = value; } }
        internal virtual System.Windows.Forms.Label Label341 { get { return _Label341; } set { _Label341 = value; } }
        internal virtual System.Windows.Forms.Label Label342 { get { return _Label342; } set { _Label342 = value; } }
        internal virtual System.Windows.Forms.ComboBox ComboBox16 { get { return _ComboBox16; } set { _ComboBox16 = value; } }
        internal virtual System.Windows.Forms.Label Label343 { get { return _Label343; } set { _Label343 = value; } }
        internal virtual System.Windows.Forms.Label Label344 { get { return _Label344; } set { _Label344 = value; } }
        internal virtual System.Windows.Forms.Label Label345 { get { return _Label345; } set { _Label345 = value; } }
        internal virtual System.Windows.Forms.Label Label346 { get { return _Label346; } set { _Label346 = value; } }
        internal virtual System.Windows.Forms.Label Label347 { get { return _Label347; } set { _Label347 = value; } }
        internal virtual System.Windows.Forms.Label Label348 { get { return _Label348; } set { _Label348 = value; } }

        internal virtual System.Windows.Forms.ComboBox txtAuditorName
        {
            get { return _txtAuditorName; }
            set
            {
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged -= txtAuditorName_SelectedIndexChanged;
                }

                _txtAuditorName = value;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += txtAuditorName_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAccountant { get { return _cboAccountant; } set { _cboAccountant = value; } }

        #endregion
    }
}
