using System;
using System.Windows.Forms;

namespace ElveTra
{
        public partial class frmITR3U_25 : Form
        {
                internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
                {
                        get
                        {
                                return _sprSchUD;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprSchUD_Change;
                                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprSchUD_Advance;
                                MouseEventHandler obj3 = sprSchUD_MouseDown;
                                if (_sprSchUD != null)
                                {
                                        _sprSchUD.Change -= obj;
                                        _sprSchUD.Advance -= obj2;
                                        ((Control)_sprSchUD).MouseDown -= obj3;
                                }

                                _sprSchUD = value;
                                if (_sprSchUD != null)
                                {
                                        _sprSchUD.Change += obj;
                                        _sprSchUD.Advance += obj2;
                                        ((Control)_sprSchUD).MouseDown += obj3;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
                {
                        get
                        {
                                return _sprSchUD_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprSchUD_Sheet1 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
                {
                        get
                        {
                                return _sprSetoffBfLosses;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprSetoffBfLosses_Change;
                                if (_sprSetoffBfLosses != null)
                                {
                                        _sprSetoffBfLosses.Change -= obj;
                                }

                                _sprSetoffBfLosses = value;
                                if (_sprSetoffBfLosses != null)
                                {
                                        _sprSetoffBfLosses.Change += obj;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
                {
                        get
                        {
                                return _sprSetoffBfLosses_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprSetoffBfLosses_Sheet1 = value;
                        }
                }

                internal virtual TextBox txtUD5
                {
                        get
                        {
                                return _txtUD5;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD5 = value;
                        }
                }

                internal virtual TextBox txtUD6
                {
                        get
                        {
                                return _txtUD6;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD6 = value;
                        }
                }

                internal virtual TextBox txtUD4
                {
                        get
                        {
                                return _txtUD4;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD4 = value;
                        }
                }

                internal virtual TextBox txtUD3
                {
                        get
                        {
                                return _txtUD3;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD3 = value;
                        }
                }

                internal virtual TextBox txtUD2
                {
                        get
                        {
                                return _txtUD2;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD2 = value;
                        }
                }

                internal virtual TextBox txtUD1
                {
                        get
                        {
                                return _txtUD1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtUD1 = value;
                        }
                }

                internal virtual Label Label174
                {
                        get
                        {
                                return _Label174;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label174 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
                {
                        get
                        {
                                return _sprPLAccount;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprPLAccount_Change;
                                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprPLAccount_ButtonClicked;
                                if (_sprPLAccount != null)
                                {
                                        _sprPLAccount.Change -= obj;
                                        _sprPLAccount.ButtonClicked -= obj2;
                                }

                                _sprPLAccount = value;
                                if (_sprPLAccount != null)
                                {
                                        _sprPLAccount.Change += obj;
                                        _sprPLAccount.ButtonClicked += obj2;
                                }
                        }
                }

                internal virtual TextBox txtDeduction10A
                {
                        get
                        {
                                return _txtDeduction10A;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtGrossTotalIncome_TextChanged;
                                if (_txtDeduction10A != null)
                                {
                                        _txtDeduction10A.TextChanged -= obj;
                                }

                                _txtDeduction10A = value;
                                if (_txtDeduction10A != null)
                                {
                                        _txtDeduction10A.TextChanged += obj;
                                }
                        }
                }

                internal virtual TextBox txtDeductionChapVIA
                {
                        get
                        {
                                return _txtDeductionChapVIA;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtGrossTotalIncome_TextChanged;
                                EventHandler obj2 = txtDeductionChapVIA_TextChanged;
                                if (_txtDeductionChapVIA != null)
                                {
                                        _txtDeductionChapVIA.TextChanged -= obj;
                                        _txtDeductionChapVIA.TextChanged -= obj2;
                                }

                                _txtDeductionChapVIA = value;
                                if (_txtDeductionChapVIA != null)
                                {
                                        _txtDeductionChapVIA.TextChanged += obj;
                                        _txtDeductionChapVIA.TextChanged += obj2;
                                }
                        }
                }

                internal virtual TextBox txtDeductVIAII
                {
                        get
                        {
                                return _txtDeductVIAII;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtDeductVIAI_TextChanged;
                                if (_txtDeductVIAII != null)
                                {
                                        _txtDeductVIAII.TextChanged -= obj;
                                }

                                _txtDeductVIAII = value;
                                if (_txtDeductVIAII != null)
                                {
                                        _txtDeductVIAII.TextChanged += obj;
                                }
                        }
                }

                internal virtual TextBox txtDeductVIAI
                {
                        get
                        {
                                return _txtDeductVIAI;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtDeductVIAI_TextChanged;
                                if (_txtDeductVIAI != null)
                                {
                                        _txtDeductVIAI.TextChanged -= obj;
                                }

                                _txtDeductVIAI = value;
                                if (_txtDeductVIAI != null)
                                {
                                        _txtDeductVIAI.TextChanged += obj;
                                }
                        }
                }

                internal virtual TextBox txtBusinessIncome
                {
                        get
                        {
                                return _txtBusinessIncome;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtSalIncome_TextChanged;
                                if (_txtBusinessIncome != null)
                                {
                                        _txtBusinessIncome.TextChanged -= obj;
                                }

                                _txtBusinessIncome = value;
                                if (_txtBusinessIncome != null)
                                {
                                        _txtBusinessIncome.TextChanged += obj;
                                }
                        }
                }

                internal virtual Label Label178
                {
                        get
                        {
                                return _Label178;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label178 = value;
                        }
                }

                internal virtual TextBox txtPFFromSpecifiedBusiness
                {
                        get
                        {
                                return _txtPFFromSpecifiedBusiness;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtPGFromBusiness_TextChanged;
                                if (_txtPFFromSpecifiedBusiness != null)
                                {
                                        _txtPFFromSpecifiedBusiness.TextChanged -= obj;
                                }

                                _txtPFFromSpecifiedBusiness = value;
                                if (_txtPFFromSpecifiedBusiness != null)
                                {
                                        _txtPFFromSpecifiedBusiness.TextChanged += obj;
                                }
                        }
                }

                internal virtual TextBox txtPFFromSpeculativeBusiness
                {
                        get
                        {
                                return _txtPFFromSpeculativeBusiness;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtPGFromBusiness_TextChanged;
                                if (_txtPFFromSpeculativeBusiness != null)
                                {
                                        _txtPFFromSpeculativeBusiness.TextChanged -= obj;
                                }

                                _txtPFFromSpeculativeBusiness = value;
                                if (_txtPFFromSpeculativeBusiness != null)
                                {
                                        _txtPFFromSpeculativeBusiness.TextChanged += obj;
                                }
                        }
                }

                internal virtual TextBox txtPGFromBusiness
                {
                        get
                        {
                                return _txtPGFromBusiness;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtPGFromBusiness_TextChanged;
                                if (_txtPGFromBusiness != null)
                                {
                                        _txtPGFromBusiness.TextChanged -= obj;
                                }

                                _txtPGFromBusiness = value;
                                if (_txtPGFromBusiness != null)
                                {
                                        _txtPGFromBusiness.TextChanged += obj;
                                }
                        }
                }

                internal virtual TabPage TabPage8
                {
                        get
                        {
                                return _TabPage8;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _TabPage8 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
                {
                        get
                        {
                                return _sprSchBP;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprSchBP_Change;
                                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchBP_ButtonClicked;
                                if (_sprSchBP != null)
                                {
                                        _sprSchBP.Change -= obj;
                                        _sprSchBP.ButtonClicked -= obj2;
                                }

                                _sprSchBP = value;
                                if (_sprSchBP != null)
                                {
                                        _sprSchBP.Change += obj;
                                        _sprSchBP.ButtonClicked += obj2;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
                {
                        get
                        {
                                return _sprSchBP_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprSchBP_Sheet1 = value;
                        }
                }

                internal virtual Label Label179
                {
                        get
                        {
                                return _Label179;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label179 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
                {
                        get
                        {
                                return _sprBPSetOff;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprBPSetOff = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
                {
                        get
                        {
                                return _sprBPSetOff_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprBPSetOff_Sheet1 = value;
                        }
                }

                internal virtual TextBox txtNetTotalFromBP
                {
                        get
                        {
                                return _txtNetTotalFromBP;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _txtNetTotalFromBP = value;
                        }
                }

                internal virtual Label Label270
                {
                        get
                        {
                                return _Label270;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label270 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprDPM
                {
                        get
                        {
                                return _sprDPM;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprDPM_Change;
                                if (_sprDPM != null)
                                {
                                        _sprDPM.Change -= obj;
                                }

                                _sprDPM = value;
                                if (_sprDPM != null)
                                {
                                        _sprDPM.Change += obj;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
                {
                        get
                        {
                                return _sprDPM_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDPM_Sheet1 = value;
                        }
                }

                internal virtual Label Label167
                {
                        get
                        {
                                return _Label167;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label167 = value;
                        }
                }

                internal virtual Label Label168
                {
                        get
                        {
                                return _Label168;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label168 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprDOA
                {
                        get
                        {
                                return _sprDOA;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprDOA_Change;
                                if (_sprDOA != null)
                                {
                                        _sprDOA.Change -= obj;
                                }

                                _sprDOA = value;
                                if (_sprDOA != null)
                                {
                                        _sprDOA.Change += obj;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
                {
                        get
                        {
                                return _sprDOA_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDOA_Sheet1 = value;
                        }
                }

                internal virtual TabPage TabPage17
                {
                        get
                        {
                                return _TabPage17;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _TabPage17 = value;
                        }
                }

                internal virtual Label Label169
                {
                        get
                        {
                                return _Label169;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label169 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprDEP
                {
                        get
                        {
                                return _sprDEP;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprDEP_Change;
                                if (_sprDEP != null)
                                {
                                        _sprDEP.Change -= obj;
                                }

                                _sprDEP = value;
                                if (_sprDEP != null)
                                {
                                        _sprDEP.Change += obj;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
                {
                        get
                        {
                                return _sprDEP_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDEP_Sheet1 = value;
                        }
                }

                internal virtual Label Label170
                {
                        get
                        {
                                return _Label170;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label170 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprDCG
                {
                        get
                        {
                                return _sprDCG;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDCG = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
                {
                        get
                        {
                                return _sprDCG_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDCG_Sheet1 = value;
                        }
                }

                internal virtual Label Label271
                {
                        get
                        {
                                return _Label271;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label271 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
                {
                        get
                        {
                                return _sprDeduction35;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDeduction35 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
                {
                        get
                        {
                                return _sprDeduction35_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprDeduction35_Sheet1 = value;
                        }
                }

                internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
                {
                        get
                        {
                                return _sprLTCG;
                        }
                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                FarPoint.Win.Spread.ChangeEventHandler obj = sprLTCG_Change;
                                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprLTCG_ButtonClicked;
                                EventHandler obj3 = sprLTCG_MouseEnter;
                                FarPoint.Win.Spread.CellClickEventHandler obj4 = sprLTCG_CellClick;
                                if (_sprLTCG != null)
                                {
                                        _sprLTCG.Change -= obj;
                                        _sprLTCG.ButtonClicked -= obj2;
                                        ((Control)_sprLTCG).MouseEnter -= obj3;
                                        _sprLTCG.CellClick -= obj4;
                                }

                                _sprLTCG = value;
                                if (_sprLTCG != null)
                                {
                                        _sprLTCG.Change += obj;
                                        _sprLTCG.ButtonClicked += obj2;
                                        ((Control)_sprLTCG).MouseEnter += obj3;
                                        _sprLTCG.CellClick += obj4;
                                }
                        }
                }

                internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
                {
                        get
                        {
                                return _sprLTCG_Sheet1;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _sprLTCG_Sheet1 = value;
                        }
                }

                internal virtual TextBox txtTaxPayable115JD
                {
                        get
                        {
                                return _txtTaxPayable115JD;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtTaxPayable115JD_TextChanged;
                                if (_txtTaxPayable115JD != null)
                                {
                                        _txtTaxPayable115JD.TextChanged -= obj;
                                }

                                _txtTaxPayable115JD = value;
                                if (_txtTaxPayable115JD != null)
                                {
                                        _txtTaxPayable115JD.TextChanged += obj;
                                }
                        }
                }

                internal virtual Label Label80
                {
                        get
                        {
                                return _Label80;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label80 = value;
                        }
                }

                internal virtual TextBox txtTaxPaid115JD
                {
                        get
                        {
                                return _txtTaxPaid115JD;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtGrossTaxPayable_TextChanged;
                                if (_txtTaxPaid115JD != null)
                                {
                                        _txtTaxPaid115JD.TextChanged -= obj;
                                }

                                _txtTaxPaid115JD = value;
                                if (_txtTaxPaid115JD != null)
                                {
                                        _txtTaxPaid115JD.TextChanged += obj;
                                }
                        }
                }

                internal virtual Label Label81
                {
                        get
                        {
                                return _Label81;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label81 = value;
                        }
                }

                internal virtual TextBox txtGrossTaxPayable
                {
                        get
                        {
                                return _txtGrossTaxPayable;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                EventHandler obj = txtGrossTaxPayable_TextChanged;
                                if (_txtGrossTaxPayable != null)
                                {
                                        _txtGrossTaxPayable.TextChanged -= obj;
                                }

                                _txtGrossTaxPayable = value;
                                if (_txtGrossTaxPayable != null)
                                {
                                        _txtGrossTaxPayable.TextChanged += obj;
                                }
                        }
                }

                internal virtual Label Label82
                {
                        get
                        {
                                return _Label82;
                        }

                        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                        set
                        {
                                _Label82 = value;
                        }
                }
        }
}
