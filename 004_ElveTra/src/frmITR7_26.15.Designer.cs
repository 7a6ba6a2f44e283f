namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("Sprform10bb")]
        private FarPoint.Win.Spread.FpSpread _Sprform10bb;
        [System.Runtime.CompilerServices.AccessedThroughProperty("btnimport10bb")]
        private System.Windows.Forms.Button _btnimport10bb;
        [System.Runtime.CompilerServices.AccessedThroughProperty("btnimport10b")]
        private System.Windows.Forms.Button _btnimport10b;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTISTCG20Per")]
        private System.Windows.Forms.TextBox _txtTISTCG20Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTILTCG125Per")]
        private System.Windows.Forms.TextBox _txtTILTCG125Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2LTCG125Per")]
        private System.Windows.Forms.TextBox _txtT2LTCG125Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCG20Per")]
        private System.Windows.Forms.TextBox _txtT2STCG20Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG125Per")]
        private System.Windows.Forms.TextBox _txtT3LTCG125Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG20Per")]
        private System.Windows.Forms.TextBox _txtT3STCG20Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprHPInterest")]
        private FarPoint.Win.Spread.FpSpread _sprHPInterest;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDividend22f")]
        private System.Windows.Forms.TextBox _txtDividend22f;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234I")]
        private System.Windows.Forms.TextBox _txtInt234I;

        internal virtual System.Windows.Forms.CheckBox chkPDF { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TabPage TabPage23 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.FpSpread Sprform10b { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.SheetView Sprform10b_Sheet1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TabPage TabPage30 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.FpSpread Sprform10bb { get { return _Sprform10bb; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _Sprform10bb; var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(Sprform10bb_Change); if (withEventsField != null) { withEventsField.Change -= ChangeEventHandler; } _Sprform10bb = value; withEventsField = _Sprform10bb; if (withEventsField != null) { withEventsField.Change += ChangeEventHandler; } } }
        internal virtual FarPoint.Win.Spread.SheetView Sprform10bb_Sheet1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Button btnimport10bb { get { return _btnimport10bb; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _btnimport10bb; var ClickEventHandler = new System.EventHandler(btnimport10bb_Click); if (withEventsField != null) { withEventsField.Click -= ClickEventHandler; } _btnimport10bb = value; withEventsField = _btnimport10bb; if (withEventsField != null) { withEventsField.Click += ClickEventHandler; } } }
        internal virtual System.Windows.Forms.Button btnimport10b { get { return _btnimport10b; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _btnimport10b; var ClickEventHandler = new System.EventHandler(btnimport10b_Click); if (withEventsField != null) { withEventsField.Click -= ClickEventHandler; } _btnimport10b = value; withEventsField = _btnimport10b; if (withEventsField != null) { withEventsField.Click += ClickEventHandler; } } }
        internal virtual System.Windows.Forms.ComboBox cboPartB3Id { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label873 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboPartB3Ic { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label872 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboPartB3Ib { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label867 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboPartB3Ia { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label738 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtTISTCG20Per { get { return _txtTISTCG20Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtTISTCG20Per; var TextChangedEventHandler = new System.EventHandler(txtTISTCG30Per_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtTISTCG20Per = value; withEventsField = _txtTISTCG20Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label874 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtTILTCG125Per { get { return _txtTILTCG125Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtTILTCG125Per; var TextChangedEventHandler = new System.EventHandler(txtTILTCG10Per_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtTILTCG125Per = value; withEventsField = _txtTILTCG125Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label875 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtT2LTCG125Per { get { return _txtT2LTCG125Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtT2LTCG125Per; var TextChangedEventHandler = new System.EventHandler(txtT2LTCGDTAA_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtT2LTCG125Per = value; withEventsField = _txtT2LTCG125Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label877 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtT2STCG20Per { get { return _txtT2STCG20Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtT2STCG20Per; var TextChangedEventHandler = new System.EventHandler(txtT2STCG30Per_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtT2STCG20Per = value; withEventsField = _txtT2STCG20Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label876 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label879 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtT3LTCG125Per { get { return _txtT3LTCG125Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtT3LTCG125Per; var TextChangedEventHandler = new System.EventHandler(txtT3LTCGDTAA_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtT3LTCG125Per = value; withEventsField = _txtT3LTCG125Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.TextBox txtT3STCG20Per { get { return _txtT3STCG20Per; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtT3STCG20Per; var TextChangedEventHandler = new System.EventHandler(txtT3STCG30Per_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtT3STCG20Per = value; withEventsField = _txtT3STCG20Per; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label878 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label880 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txttotHPInt { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label881 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest { get { return _sprHPInterest; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _sprHPInterest; var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprHPInterest_Change); var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprHPInterest_Advance); var MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(sprHPInterest_MouseDown); if (withEventsField != null) { withEventsField.Change -= ChangeEventHandler; withEventsField.Advance -= AdvanceEventHandler; withEventsField.MouseDown -= MouseDownEventHandler; } _sprHPInterest = value; withEventsField = _sprHPInterest; if (withEventsField != null) { withEventsField.Change += ChangeEventHandler; withEventsField.Advance += AdvanceEventHandler; withEventsField.MouseDown += MouseDownEventHandler; } } }
        internal virtual System.Windows.Forms.TextBox txtDividend22f { get { return _txtDividend22f; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtDividend22f; var TextChangedEventHandler = new System.EventHandler(txtDividendOthThan22e_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtDividend22f = value; withEventsField = _txtDividend22f; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label882 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label885 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label886 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboCountry1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label887 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label888 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtSecAddress2 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label889 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboState1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtSecAddress4 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtPIN1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtCity1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtSecAddress3 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtSecAddress1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label890 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label891 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label892 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label893 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label894 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label895 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label896 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtReprMobile { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label897 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtReprEmail { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtInt234I { get { return _txtInt234I; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set { var withEventsField = _txtInt234I; var TextChangedEventHandler = new System.EventHandler(txtInt234A_TextChanged); if (withEventsField != null) { withEventsField.TextChanged -= TextChangedEventHandler; } _txtInt234I = value; withEventsField = _txtInt234I; if (withEventsField != null) { withEventsField.TextChanged += TextChangedEventHandler; } } }
        internal virtual System.Windows.Forms.Label Label66 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label859 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr115BBI { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual FarPoint.Win.Spread.SheetView spr115BBI_Sheet1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
    }
}
