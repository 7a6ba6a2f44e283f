namespace ElveTra
{
        public partial class frmITR3U_24 : System.Windows.Forms.Form
        {
            internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
            {
                get
                {
                    return _txtSTCGNotChargeableToTaxDTAA;
                }

                set
                {
                    _txtSTCGNotChargeableToTaxDTAA = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label315
            {
                get
                {
                    return _Label315;
                }

                set
                {
                    _Label315 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label316
            {
                get
                {
                    return _Label316;
                }

                set
                {
                    _Label316 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
            {
                get
                {
                    return _txtLTCGSpecialRateIndiaDTAA;
                }

                set
                {
                    if (_txtLTCGSpecialRateIndiaDTAA != null)
                    {
                        _txtLTCGSpecialRateIndiaDTAA.TextChanged -= txtLTCGSpecialRateIndiaDTAA_TextChanged;
                    }

                    _txtLTCGSpecialRateIndiaDTAA = value;
                    if (_txtLTCGSpecialRateIndiaDTAA != null)
                    {
                        _txtLTCGSpecialRateIndiaDTAA.TextChanged += txtLTCGSpecialRateIndiaDTAA_TextChanged;
                    }
                }
            }
            internal virtual System.Windows.Forms.Label Label317
            {
                get
                {
                    return _Label317;
                }

                set
                {
                    _Label317 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
            {
                get
                {
                    return _txtLTCGNotChargeableTaxDTAA;
                }

                set
                {
                    _txtLTCGNotChargeableTaxDTAA = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label318
            {
                get
                {
                    return _Label318;
                }

                set
                {
                    _Label318 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
            {
                get
                {
                    return _txtTotalLTCGDTAA;
                }

                set
                {
                    _txtTotalLTCGDTAA = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label319
            {
                get
                {
                    return _Label319;
                }

                set
                {
                    _Label319 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label320
            {
                get
                {
                    return _Label320;
                }

                set
                {
                    _Label320 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label143
            {
                get
                {
                    return _Label143;
                }

                set
                {
                    _Label143 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
            {
                get
                {
                    return _txtTotalDeduction54;
                }

                set
                {
                    if (_txtTotalDeduction54 != null)
                    {
                        _txtTotalDeduction54.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54 = value;
                    if (_txtTotalDeduction54 != null)
                    {
                        _txtTotalDeduction54.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
            {
                get
                {
                    return _sprCGDeduction54;
                }

                set
                {
                    if (_sprCGDeduction54 != null)
                    {
                        _sprCGDeduction54.Advance -= sprCGDeduction54_Advance;
                        _sprCGDeduction54.Change -= sprCGDeduction54_Change;
                        _sprCGDeduction54.MouseDown -= sprCGDeduction54_MouseDown;
                        _sprCGDeduction54.Enter -= sprCGDeduction54_Enter;
                        _sprCGDeduction54.Leave -= sprCGDeduction54_Leave;
                    }

                    _sprCGDeduction54 = value;
                    if (_sprCGDeduction54 != null)
                    {
                        _sprCGDeduction54.Advance += sprCGDeduction54_Advance;
                        _sprCGDeduction54.Change += sprCGDeduction54_Change;
                        _sprCGDeduction54.MouseDown += sprCGDeduction54_MouseDown;
                        _sprCGDeduction54.Enter += sprCGDeduction54_Enter;
                        _sprCGDeduction54.Leave += sprCGDeduction54_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
            {
                get
                {
                    return _sprCGDeduction54_Sheet1;
                }

                set
                {
                    _sprCGDeduction54_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label322
            {
                get
                {
                    return _Label322;
                }

                set
                {
                    _Label322 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
            {
                get
                {
                    return _txtTotalDeduction54B;
                }

                set
                {
                    if (_txtTotalDeduction54B != null)
                    {
                        _txtTotalDeduction54B.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54B = value;
                    if (_txtTotalDeduction54B != null)
                    {
                        _txtTotalDeduction54B.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
            {
                get
                {
                    return _sprCGDeduction54B;
                }

                set
                {
                    if (_sprCGDeduction54B != null)
                    {
                        _sprCGDeduction54B.Advance -= sprCGDeduction54B_Advance;
                        _sprCGDeduction54B.Change -= sprCGDeduction54B_Change;
                        _sprCGDeduction54B.MouseDown -= sprCGDeduction54B_MouseDown;
                        _sprCGDeduction54B.Enter -= sprCGDeduction54B_Enter;
                        _sprCGDeduction54B.Leave -= sprCGDeduction54B_Leave;
                    }

                    _sprCGDeduction54B = value;
                    if (_sprCGDeduction54B != null)
                    {
                        _sprCGDeduction54B.Advance += sprCGDeduction54B_Advance;
                        _sprCGDeduction54B.Change += sprCGDeduction54B_Change;
                        _sprCGDeduction54B.MouseDown += sprCGDeduction54B_MouseDown;
                        _sprCGDeduction54B.Enter += sprCGDeduction54B_Enter;
                        _sprCGDeduction54B.Leave += sprCGDeduction54B_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
            {
                get
                {
                    return _sprCGDeduction54B_Sheet1;
                }

                set
                {
                    _sprCGDeduction54B_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label324
            {
                get
                {
                    return _Label324;
                }

                set
                {
                    _Label324 = value;
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
            {
                get
                {
                    return _sprCGDeduction54D;
                }

                set
                {
                    if (_sprCGDeduction54D != null)
                    {
                        _sprCGDeduction54D.Advance -= sprCGDeduction54D_Advance;
                        _sprCGDeduction54D.Change -= sprCGDeduction54D_Change;
                        _sprCGDeduction54D.MouseDown -= sprCGDeduction54D_MouseDown;
                        _sprCGDeduction54D.Enter -= sprCGDeduction54D_Enter;
                        _sprCGDeduction54D.Leave -= sprCGDeduction54D_Leave;
                    }

                    _sprCGDeduction54D = value;
                    if (_sprCGDeduction54D != null)
                    {
                        _sprCGDeduction54D.Advance += sprCGDeduction54D_Advance;
                        _sprCGDeduction54D.Change += sprCGDeduction54D_Change;
                        _sprCGDeduction54D.MouseDown += sprCGDeduction54D_MouseDown;
                        _sprCGDeduction54D.Enter += sprCGDeduction54D_Enter;
                        _sprCGDeduction54D.Leave += sprCGDeduction54D_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
            {
                get
                {
                    return _sprCGDeduction54D_Sheet1;
                }

                set
                {
                    _sprCGDeduction54D_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label326
            {
                get
                {
                    return _Label326;
                }

                set
                {
                    _Label326 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
            {
                get
                {
                    return _txtTotalDeduction54D;
                }

                set
                {
                    if (_txtTotalDeduction54D != null)
                    {
                        _txtTotalDeduction54D.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54D = value;
                    if (_txtTotalDeduction54D != null)
                    {
                        _txtTotalDeduction54D.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
            {
                get
                {
                    return _txtTotalDeduction54EC;
                }

                set
                {
                    if (_txtTotalDeduction54EC != null)
                    {
                        _txtTotalDeduction54EC.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54EC = value;
                    if (_txtTotalDeduction54EC != null)
                    {
                        _txtTotalDeduction54EC.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
            {
                get
                {
                    return _sprCGDeduction54EC;
                }

                set
                {
                    if (_sprCGDeduction54EC != null)
                    {
                        _sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
                        _sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
                        _sprCGDeduction54EC.MouseDown -= sprCGDeduction54EC_MouseDown;
                        _sprCGDeduction54EC.Enter -= sprCGDeduction54EC_Enter;
                        _sprCGDeduction54EC.Leave -= sprCGDeduction54EC_Leave;
                    }

                    _sprCGDeduction54EC = value;
                    if (_sprCGDeduction54EC != null)
                    {
                        _sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
                        _sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
                        _sprCGDeduction54EC.MouseDown += sprCGDeduction54EC_MouseDown;
                        _sprCGDeduction54EC.Enter += sprCGDeduction54EC_Enter;
                        _sprCGDeduction54EC.Leave += sprCGDeduction54EC_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
            {
                get
                {
                    return _sprCGDeduction54EC_Sheet1;
                }

                set
                {
                    _sprCGDeduction54EC_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label330
            {
                get
                {
                    return _Label330;
                }

                set
                {
                    _Label330 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
            {
                get
                {
                    return _txtTotalDeduction54F;
                }

                set
                {
                    if (_txtTotalDeduction54F != null)
                    {
                        _txtTotalDeduction54F.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54F = value;
                    if (_txtTotalDeduction54F != null)
                    {
                        _txtTotalDeduction54F.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
            {
                get
                {
                    return _sprCGDeduction54F;
                }

                set
                {
                    if (_sprCGDeduction54F != null)
                    {
                        _sprCGDeduction54F.Advance -= sprCGDeduction54F_Advance;
                        _sprCGDeduction54F.Change -= sprCGDeduction54F_Change;
                        _sprCGDeduction54F.MouseDown -= sprCGDeduction54F_MouseDown;
                        _sprCGDeduction54F.Enter -= sprCGDeduction54F_Enter;
                        _sprCGDeduction54F.Leave -= sprCGDeduction54F_Leave;
                    }

                    _sprCGDeduction54F = value;
                    if (_sprCGDeduction54F != null)
                    {
                        _sprCGDeduction54F.Advance += sprCGDeduction54F_Advance;
                        _sprCGDeduction54F.Change += sprCGDeduction54F_Change;
                        _sprCGDeduction54F.MouseDown += sprCGDeduction54F_MouseDown;
                        _sprCGDeduction54F.Enter += sprCGDeduction54F_Enter;
                        _sprCGDeduction54F.Leave += sprCGDeduction54F_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
            {
                get
                {
                    return _sprCGDeduction54F_Sheet1;
                }

                set
                {
                    _sprCGDeduction54F_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
            {
                get
                {
                    return _txtTotalDeduction54G;
                }

                set
                {
                    if (_txtTotalDeduction54G != null)
                    {
                        _txtTotalDeduction54G.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54G = value;
                    if (_txtTotalDeduction54G != null)
                    {
                        _txtTotalDeduction54G.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
            {
                get
                {
                    return _sprCGDeduction54G;
                }

                set
                {
                    if (_sprCGDeduction54G != null)
                    {
                        _sprCGDeduction54G.Advance -= sprCGDeduction54G_Advance;
                        _sprCGDeduction54G.Change -= sprCGDeduction54G_Change;
                        _sprCGDeduction54G.MouseDown -= sprCGDeduction54G_MouseDown;
                        _sprCGDeduction54G.Enter -= sprCGDeduction54G_Enter;
                        _sprCGDeduction54G.Leave -= sprCGDeduction54G_Leave;
                    }

                    _sprCGDeduction54G = value;
                    if (_sprCGDeduction54G != null)
                    {
                        _sprCGDeduction54G.Advance += sprCGDeduction54G_Advance;
                        _sprCGDeduction54G.Change += sprCGDeduction54G_Change;
                        _sprCGDeduction54G.MouseDown += sprCGDeduction54G_MouseDown;
                        _sprCGDeduction54G.Enter += sprCGDeduction54G_Enter;
                        _sprCGDeduction54G.Leave += sprCGDeduction54G_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
            {
                get
                {
                    return _sprCGDeduction54G_Sheet1;
                }

                set
                {
                    _sprCGDeduction54G_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label332
            {
                get
                {
                    return _Label332;
                }

                set
                {
                    _Label332 = value;
                }
            }
            internal virtual System.Windows.Forms.Label Label334
            {
                get
                {
                    return _Label334;
                }

                set
                {
                    _Label334 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
            {
                get
                {
                    return _txtTotalDeduction54GA;
                }

                set
                {
                    if (_txtTotalDeduction54GA != null)
                    {
                        _txtTotalDeduction54GA.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction54GA = value;
                    if (_txtTotalDeduction54GA != null)
                    {
                        _txtTotalDeduction54GA.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
            {
                get
                {
                    return _sprCGDeduction54GA;
                }

                set
                {
                    if (_sprCGDeduction54GA != null)
                    {
                        _sprCGDeduction54GA.Advance -= sprCGDeduction54GA_Advance;
                        _sprCGDeduction54GA.Change -= sprCGDeduction54GA_Change;
                        _sprCGDeduction54GA.MouseDown -= sprCGDeduction54GA_MouseDown;
                        _sprCGDeduction54GA.Enter -= sprCGDeduction54GA_Enter;
                        _sprCGDeduction54GA.Leave -= sprCGDeduction54GA_Leave;
                    }

                    _sprCGDeduction54GA = value;
                    if (_sprCGDeduction54GA != null)
                    {
                        _sprCGDeduction54GA.Advance += sprCGDeduction54GA_Advance;
                        _sprCGDeduction54GA.Change += sprCGDeduction54GA_Change;
                        _sprCGDeduction54GA.MouseDown += sprCGDeduction54GA_MouseDown;
                        _sprCGDeduction54GA.Enter += sprCGDeduction54GA_Enter;
                        _sprCGDeduction54GA.Leave += sprCGDeduction54GA_Leave;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
            {
                get
                {
                    return _sprCGDeduction54GA_Sheet1;
                }

                set
                {
                    _sprCGDeduction54GA_Sheet1 = value;
                }
            }
            internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
            {
                get
                {
                    return _txtTotalDeduction115F;
                }

                set
                {
                    if (_txtTotalDeduction115F != null)
                    {
                        _txtTotalDeduction115F.TextChanged -= txtTotalDeduction54_TextChanged;
                    }

                    _txtTotalDeduction115F = value;
                    if (_txtTotalDeduction115F != null)
                    {
                        _txtTotalDeduction115F.TextChanged += txtTotalDeduction54_TextChanged;
                    }
                }
            }
            internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
            {
                get
                {
                    return _sprCGDeduction115F;
                }

                set
                {
                    if (_sprCGDeduction115F != null)
                    {
                        _sprCGDeduction115F.Advance -= sprCGDeduction115F_Advance;
                        _sprCGDeduction115F.Change -= sprCGDeduction115F_Change;
                        _sprCGDeduction115F.MouseDown -= sprCGDeduction115F_MouseDown;
                        _sprCGDeduction115F.Enter -= sprCGDeduction115F_Enter;
                        _sprCGDeduction115F.Leave -= sprCGDeduction115F_Leave;
                    }

                    _sprCGDeduction115F = value;
                    if (_sprCGDeduction115F != null)
                    {
                        _sprCGDeduction115F.Advance += sprCGDeduction115F_Advance;
                        _sprCGDeduction115F.Change += sprCGDeduction115F_Change;
                        _sprCGDeduction115F.MouseDown += sprCGDeduction115F_MouseDown;
                        _sprCGDeduction115F.Enter += sprCGDeduction115F_Enter;
                        _sprCGDeduction115F.Leave += sprCGDeduction115F_Leave;
                    }
                }
            }
        }
}
