using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprExmpIncomeUS1021_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprExmpIncomeUS1021_Sheet1;


        [System.Runtime.CompilerServices.AccessedThroughProperty("sprExmptIncomeUS1023C")]
        private FarPoint.Win.Spread.FpSpread _sprExmptIncomeUS1023C;

        internal virtual FarPoint.Win.Spread.SheetView sprExmpIncomeUS1021_Sheet1
        {
            get
            {
                return _sprExmpIncomeUS1021_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExmpIncomeUS1021_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("sprExmptIncomeUS1023C_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprExmptIncomeUS1023C_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprExmptIncomeUS1023C
        {
            get
            {
                return _sprExmptIncomeUS1023C;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprExmptIncomeUS1023C_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprExmptIncomeUS1023C_Change;
                EventHandler obj3 = sprExmptIncomeUS1023C_MouseHover;
                if (_sprExmptIncomeUS1023C != null)
                {
                    _sprExmptIncomeUS1023C.Advance -= obj;
                    _sprExmptIncomeUS1023C.Change -= obj2;
                    ((Control)_sprExmptIncomeUS1023C).MouseHover -= obj3;
                }

                _sprExmptIncomeUS1023C = value;
                if (_sprExmptIncomeUS1023C != null)
                {
                    _sprExmptIncomeUS1023C.Advance += obj;
                    _sprExmptIncomeUS1023C.Change += obj2;
                    ((Control)_sprExmptIncomeUS1023C).MouseHover += obj3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExmptIncomeUS1023C_Sheet1
        {
            get
            {
                return _sprExmptIncomeUS1023C_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExmptIncomeUS1023C_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("Label373")]
        private Label _Label373;

        internal virtual Label Label373
        {
            get
            {
                return _Label373;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }


        [AccessedThroughProperty("txtIncChrgbleUS13B")]
        private TextBox _txtIncChrgbleUS13B;

        internal virtual TextBox txtIncChrgbleUS13B
        {
            get
            {
                return _txtIncChrgbleUS13B;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtGrossIncome_TextChanged;
                EventHandler obj2 = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtIncChrgbleUS13B != null)
                {
                    _txtIncChrgbleUS13B.TextChanged -= obj;
                    _txtIncChrgbleUS13B.TextChanged -= obj2;
                }

                _txtIncChrgbleUS13B = value;
                if (_txtIncChrgbleUS13B != null)
                {
                    _txtIncChrgbleUS13B.TextChanged += obj;
                    _txtIncChrgbleUS13B.TextChanged += obj2;
                }
            }
        }


        [AccessedThroughProperty("Label687")]
        private Label _Label687;

        internal virtual Label Label687
        {
            get
            {
                return _Label687;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label687 = value;
            }
        }


        [AccessedThroughProperty("sprBankForeign")]
        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprBankForeign_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprBankForeign_Advance;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown -= obj;
                    _sprBankForeign.Advance -= obj2;
                }

                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown += obj;
                    _sprBankForeign.Advance += obj2;
                }
            }
        }


        [AccessedThroughProperty("sprBankForeign_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get
            {
                return _sprBankForeign_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("Label688")]
        private Label _Label688;

        internal virtual Label Label688
        {
            get
            {
                return _Label688;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label688 = value;
            }
        }


        [AccessedThroughProperty("cboSubStatus")]
        private ComboBox _cboSubStatus;

        internal virtual ComboBox cboSubStatus
        {
            get
            {
                return _cboSubStatus;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSubStatus = value;
            }
        }


        [AccessedThroughProperty("Label206")]
        private Label _Label206;

        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }


        [AccessedThroughProperty("txtZipCode")]
        private TextBox _txtZipCode;

        internal virtual TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }


        [AccessedThroughProperty("Label689")]
        private Label _Label689;

        internal virtual Label Label689
        {
            get
            {
                return _Label689;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label689 = value;
            }
        }


        [AccessedThroughProperty("txtCountryCodeMobileNo2")]
        private TextBox _txtCountryCodeMobileNo2;

        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get
            {
                return _txtCountryCodeMobileNo2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }


        [AccessedThroughProperty("txtCountryCodeMobileNo1")]
        private TextBox _txtCountryCodeMobileNo1;

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get
            {
                return _txtCountryCodeMobileNo1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }


        [AccessedThroughProperty("Label418")]
        private Label _Label418;

        internal virtual Label Label418
        {
            get
            {
                return _Label418;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }


        [AccessedThroughProperty("txtInt234F")]
        private TextBox _txtInt234F;

        internal virtual TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtInt234A_TextChanged;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged -= obj;
                }

                _txtInt234F = value;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("txtInt234C")]
        private TextBox _txtInt234C;

        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtInt234A_TextChanged;
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged -= obj;
                }

                _txtInt234C = value;
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("txtInt234B")]
        private TextBox _txtInt234B;

        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtInt234A_TextChanged;
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged -= obj;
                }

                _txtInt234B = value;
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("txtInt234A")]
        private TextBox _txtInt234A;

        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtInt234A_TextChanged;
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged -= obj;
                }

                _txtInt234A = value;
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("Label424")]
        private Label _Label424;

        internal virtual Label Label424
        {
            get
            {
                return _Label424;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }


        [AccessedThroughProperty("Label425")]
        private Label _Label425;

        internal virtual Label Label425
        {
            get
            {
                return _Label425;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }


        [AccessedThroughProperty("Label691")]
        private Label _Label691;

        internal virtual Label Label691
        {
            get
            {
                return _Label691;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label691 = value;
            }
        }


        [AccessedThroughProperty("Label697")]
        private Label _Label697;

        internal virtual Label Label697
        {
            get
            {
                return _Label697;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label697 = value;
            }
        }


        [AccessedThroughProperty("txtSpecificGrants")]
        private TextBox _txtSpecificGrants;

        internal virtual TextBox txtSpecificGrants
        {
            get
            {
                return _txtSpecificGrants;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtGrantsReceivedFormGovt_TextChanged;
                if (_txtSpecificGrants != null)
                {
                    _txtSpecificGrants.TextChanged -= obj;
                }

                _txtSpecificGrants = value;
                if (_txtSpecificGrants != null)
                {
                    _txtSpecificGrants.TextChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("sprTDS16A")]
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS16A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprTDS16A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj3 = sprTDS16A_EditChange;
                MouseEventHandler obj4 = sprTDS16A_MouseDown;
                EventHandler obj5 = sprTDS16A_Enter;
                EventHandler obj6 = sprTDS16A_Leave;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= obj;
                    _sprTDS16A.Change -= obj2;
                    _sprTDS16A.EditChange -= obj3;
                    ((Control)_sprTDS16A).MouseDown -= obj4;
                    ((Control)_sprTDS16A).Enter -= obj5;
                    ((Control)_sprTDS16A).Leave -= obj6;
                }

                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += obj;
                    _sprTDS16A.Change += obj2;
                    _sprTDS16A.EditChange += obj3;
                    ((Control)_sprTDS16A).MouseDown += obj4;
                    ((Control)_sprTDS16A).Enter += obj5;
                    ((Control)_sprTDS16A).Leave += obj6;
                }
            }
        }


        [AccessedThroughProperty("sprTDS16A_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("sprTDS26QB")]
        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS26QB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprTDS26QB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj3 = sprTDS26QB_EditChange;
                MouseEventHandler obj4 = sprTDS26QB_MouseDown;
                EventHandler obj5 = sprTDS26QB_Enter;
                EventHandler obj6 = sprTDS26QB_Leave;
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance -= obj;
                    _sprTDS26QB.Change -= obj2;
                    _sprTDS26QB.EditChange -= obj3;
                    ((Control)_sprTDS26QB).MouseDown -= obj4;
                    ((Control)_sprTDS26QB).Enter -= obj5;
                    ((Control)_sprTDS26QB).Leave -= obj6;
                }

                _sprTDS26QB = value;
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance += obj;
                    _sprTDS26QB.Change += obj2;
                    _sprTDS26QB.EditChange += obj3;
                    ((Control)_sprTDS26QB).MouseDown += obj4;
                    ((Control)_sprTDS26QB).Enter += obj5;
                    ((Control)_sprTDS26QB).Leave += obj6;
                }
            }
        }


        [AccessedThroughProperty("sprTDS26QB_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("btnSaveToComputation")]
        private Button _btnSaveToComputation;

        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSaveToComputation_Click;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= obj;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += obj;
                }
            }
        }


        [AccessedThroughProperty("cboProjectOrInstDtlsFlg")]
        private ComboBox _cboProjectOrInstDtlsFlg;

        internal virtual ComboBox cboProjectOrInstDtlsFlg
        {
            get
            {
                return _cboProjectOrInstDtlsFlg;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboProjectOrInstDtlsFlg = value;
            }
        }


        [AccessedThroughProperty("Label686")]
        private Label _Label686;

        internal virtual Label Label686
        {
            get
            {
                return _Label686;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label686 = value;
            }
        }


        [AccessedThroughProperty("sprRegApprUnderITADtls")]
        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderITADtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderITADtls
        {
            get
            {
                return _sprRegApprUnderITADtls;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprRegApprUnderITADtls_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprRegApprUnderITADtls_Advance;
                if (_sprRegApprUnderITADtls != null)
                {
                    ((Control)_sprRegApprUnderITADtls).MouseDown -= obj;
                    _sprRegApprUnderITADtls.Advance -= obj2;
                }

                _sprRegApprUnderITADtls = value;
                if (_sprRegApprUnderITADtls != null)
                {
                    ((Control)_sprRegApprUnderITADtls).MouseDown += obj;
                    _sprRegApprUnderITADtls.Advance += obj2;
                }
            }
        }


        [AccessedThroughProperty("sprRegApprUnderITADtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprRegApprUnderITADtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderITADtls_Sheet1
        {
            get
            {
                return _sprRegApprUnderITADtls_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRegApprUnderITADtls_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("sprRegApprUnderOthITADtls")]
        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderOthITADtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderOthITADtls
        {
            get
            {
                return _sprRegApprUnderOthITADtls;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprRegApprUnderOthITADtls_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprRegApprUnderOthITADtls_Advance;
                if (_sprRegApprUnderOthITADtls != null)
                {
                    ((Control)_sprRegApprUnderOthITADtls).MouseDown -= obj;
                    _sprRegApprUnderOthITADtls.Advance -= obj2;
                }

                _sprRegApprUnderOthITADtls = value;
                if (_sprRegApprUnderOthITADtls != null)
                {
                    ((Control)_sprRegApprUnderOthITADtls).MouseDown += obj;
                    _sprRegApprUnderOthITADtls.Advance += obj2;
                }
            }
        }


        [AccessedThroughProperty("sprRegApprUnderOthITADtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprRegApprUnderOthITADtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderOthITADtls_Sheet1
        {
            get
            {
                return _sprRegApprUnderOthITADtls_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRegApprUnderOthITADtls_Sheet1 = value;
            }
        }


        [AccessedThroughProperty("Label709")]
        private Label _Label709;

        internal virtual Label Label709
        {
            get
            {
                return _Label709;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label709 = value;
            }
        }


        [AccessedThroughProperty("cboSecExemptionClaimed")]
        private ComboBox _cboSecExemptionClaimed;

        internal virtual ComboBox cboSecExemptionClaimed
        {
            get
            {
                return _cboSecExemptionClaimed;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = cboSecExemptionClaimed_SelectedIndexChanged;
                if (_cboSecExemptionClaimed != null)
                {
                    _cboSecExemptionClaimed.SelectedIndexChanged -= obj;
                }

                _cboSecExemptionClaimed = value;
                if (_cboSecExemptionClaimed != null)
                {
                    _cboSecExemptionClaimed.SelectedIndexChanged += obj;
                }
            }
        }


        [AccessedThroughProperty("Label710")]
        private Label _Label710;

        internal virtual Label Label710
        {
            get
            {
                return _Label710;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label710 = value;
            }
        }


        [AccessedThroughProperty("txtFax")]
        private TextBox _txtFax;

        internal virtual TextBox txtFax
        {
            get
            {
                return _txtFax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFax = value;
            }
        }


        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        [AccessedThroughProperty("TabPage24")]
        private TabPage _TabPage24;

        internal virtual TabPage TabPage24
        {
            get
            {
                return _TabPage24;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        [AccessedThroughProperty("Label671")]
        private Label _Label671;

        internal virtual Label Label671
        {
            get
            {
                return _Label671;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label671 = value;
            }
        }

        [AccessedThroughProperty("Label699")]
        private Label _Label699;

        internal virtual Label Label699
        {
            get
            {
                return _Label699;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label699 = value;
            }
        }

        [AccessedThroughProperty("Label698")]
        private Label _Label698;

        internal virtual Label Label698
        {
            get
            {
                return _Label698;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label698 = value;
            }
        }

        [AccessedThroughProperty("Label672")]
        private Label _Label672;

        internal virtual Label Label672
        {
            get
            {
                return _Label672;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label672 = value;
            }
        }

        [AccessedThroughProperty("Label720")]
        private Label _Label720;

        internal virtual Label Label720
        {
            get
            {
                return _Label720;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label720 = value;
            }
        }

        [AccessedThroughProperty("Label719")]
        private Label _Label719;

        internal virtual Label Label719
        {
            get
            {
                return _Label719;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label719 = value;
            }
        }

        [AccessedThroughProperty("Label718")]
        private Label _Label718;

        internal virtual Label Label718
        {
            get
            {
                return _Label718;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label718 = value;
            }
        }

        [AccessedThroughProperty("Label714")]
        private Label _Label714;

        internal virtual Label Label714
        {
            get
            {
                return _Label714;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label714 = value;
            }
        }

        [AccessedThroughProperty("Label713")]
        private Label _Label713;

        internal virtual Label Label713
        {
            get
            {
                return _Label713;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label713 = value;
            }
        }

        [AccessedThroughProperty("Label712")]
        private Label _Label712;

        internal virtual Label Label712
        {
            get
            {
                return _Label712;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label712 = value;
            }
        }

        [AccessedThroughProperty("Label716")]
        private Label _Label716;

        internal virtual Label Label716
        {
            get
            {
                return _Label716;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label716 = value;
            }
        }
    }
}
