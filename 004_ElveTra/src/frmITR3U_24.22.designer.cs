using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtAmtDonationB;
        internal virtual System.Windows.Forms.TextBox txtAmtDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtAmtDonationB; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= value2;
                }
                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label269;
        internal virtual System.Windows.Forms.Label Label269
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label269; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label269 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch10AA;
        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprSch10AA; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprSch10AA_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSch10AA_Advance);
                MouseEventHandler value4 = new MouseEventHandler(sprSch10AA_MouseDown);
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change -= value2;
                    _sprSch10AA.Advance -= value3;
                    _sprSch10AA.MouseDown -= value4;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change += value2;
                    _sprSch10AA.Advance += value3;
                    _sprSch10AA.MouseDown += value4;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprSch10AA_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSch10AA;
        internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtTotalSch10AA; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotalSch10A_TextChanged);
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged -= value2;
                }
                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label267;
        internal virtual System.Windows.Forms.Label Label267
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label267; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        private System.Windows.Forms.Label _Label70;
        internal virtual System.Windows.Forms.Label Label70
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label70; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GA;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GA; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GA_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80GA_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GA_EditChange);
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= value2;
                    _spr80GA.MouseDown -= value3;
                    _spr80GA.Change -= value4;
                    _spr80GA.EditChange -= value5;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += value2;
                    _spr80GA.MouseDown += value3;
                    _spr80GA.Change += value4;
                    _spr80GA.EditChange += value5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GA_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(spr80GA_Sheet1_CellChanged);
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged -= value2;
                }
                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label181;
        internal virtual System.Windows.Forms.Label Label181
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label181; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GD;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GD; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GD_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80GD_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GD_EditChange);
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= value2;
                    _spr80GD.MouseDown -= value3;
                    _spr80GD.Change -= value4;
                    _spr80GD.EditChange -= value5;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += value2;
                    _spr80GD.MouseDown += value3;
                    _spr80GD.Change += value4;
                    _spr80GD.EditChange += value5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GD_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(spr80GD_Sheet1_CellChanged);
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= value2;
                }
                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += value2;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GC;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GC; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GC_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80GC_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GC_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GC_EditChange);
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= value2;
                    _spr80GC.MouseDown -= value3;
                    _spr80GC.Change -= value4;
                    _spr80GC.EditChange -= value5;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += value2;
                    _spr80GC.MouseDown += value3;
                    _spr80GC.Change += value4;
                    _spr80GC.EditChange += value5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GC_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(spr80GC_Sheet1_CellChanged);
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged -= value2;
                }
                _spr80GC_Sheet1 = value;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label185;
        internal virtual System.Windows.Forms.Label Label185
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label185; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GB;
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GB; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GB_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80GB_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GB_EditChange);
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= value2;
                    _spr80GB.MouseDown -= value3;
                    _spr80GB.Change -= value4;
                    _spr80GB.EditChange -= value5;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += value2;
                    _spr80GB.MouseDown += value3;
                    _spr80GB.Change += value4;
                    _spr80GB.EditChange += value5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _spr80GB_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(spr80GB_Sheet1_CellChanged);
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged -= value2;
                }
                _spr80GB_Sheet1 = value;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label184;
        internal virtual System.Windows.Forms.Label Label184
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label184; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        private System.Windows.Forms.Label _Label183;
        internal virtual System.Windows.Forms.Label Label183
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label183; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        private System.Windows.Forms.Label _Label182;
        internal virtual System.Windows.Forms.Label Label182
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label182; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }


        private System.Windows.Forms.PictureBox _piclocknewregime;
        internal virtual System.Windows.Forms.PictureBox piclocknewregime
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _piclocknewregime; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(piclocknewregime_Click);
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click -= value2;
                }
                _piclocknewregime = value;
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click += value2;
                }
            }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;
        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _chkprintdate; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;
        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _ChkuploadITR; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        private System.Windows.Forms.Label _Label28;
        internal virtual System.Windows.Forms.Label Label28
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label28; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        private System.Windows.Forms.Label _Label2;
        internal virtual System.Windows.Forms.Label Label2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label2; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread1;
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _FpSpread1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _SheetView1;
        internal virtual FarPoint.Win.Spread.SheetView SheetView1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _SheetView1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView1 = value;
            }
        }

        private System.Windows.Forms.Label _Label483;
        internal virtual System.Windows.Forms.Label Label483
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label483; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label483 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtESOPDpiit;
        internal virtual System.Windows.Forms.TextBox txtESOPDpiit
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtESOPDpiit; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtESOPDpiit = value;
            }
        }

        private System.Windows.Forms.Label _Label485;
        internal virtual System.Windows.Forms.Label Label485
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label485; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtESOPPan;
        internal virtual System.Windows.Forms.TextBox txtESOPPan
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtESOPPan; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtESOPPan = value;
            }
        }

        private System.Windows.Forms.Label _Label484;
        internal virtual System.Windows.Forms.Label Label484
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label484; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label484 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboCYLAFlag;
        internal virtual System.Windows.Forms.ComboBox cboCYLAFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboCYLAFlag; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCYLAFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label486;
        internal virtual System.Windows.Forms.Label Label486
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label486; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboAuditAct;
        internal virtual System.Windows.Forms.ComboBox cboAuditAct
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboAuditAct; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAuditAct = value;
            }
        }

        private System.Windows.Forms.Label _Label102;
        internal virtual System.Windows.Forms.Label Label102
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label102; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        private System.Windows.Forms.Label _Label491;
        internal virtual System.Windows.Forms.Label Label491
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label491; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        private System.Windows.Forms.Label _Label490;
        internal virtual System.Windows.Forms.Label Label490
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label490; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        private System.Windows.Forms.Label _Label489;
        internal virtual System.Windows.Forms.Label Label489
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label489; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        private System.Windows.Forms.Label _Label488;
        internal virtual System.Windows.Forms.Label Label488
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label488; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        private System.Windows.Forms.Label _Label487;
        internal virtual System.Windows.Forms.Label Label487
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label487; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        private System.Windows.Forms.Label _Label492;
        internal virtual System.Windows.Forms.Label Label492
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label492; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }


        private System.Windows.Forms.CheckBox _ChkMultipleIncomeFromFirm;
        internal virtual System.Windows.Forms.CheckBox ChkMultipleIncomeFromFirm
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _ChkMultipleIncomeFromFirm; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(ChkMultipleIncomeFromFirm_CheckedChanged);
                if (_ChkMultipleIncomeFromFirm != null)
                {
                    _ChkMultipleIncomeFromFirm.CheckedChanged -= value2;
                }
                _ChkMultipleIncomeFromFirm = value;
                if (_ChkMultipleIncomeFromFirm != null)
                {
                    _ChkMultipleIncomeFromFirm.CheckedChanged += value2;
                }
            }
        }

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;
        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _chkEditGCSetoff; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkEditGCSetoff = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage33;
        internal virtual System.Windows.Forms.TabPage TabPage33
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _TabPage33; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage33 = value;
            }
        }
        private System.Windows.Forms.Label _Label493;
        internal virtual System.Windows.Forms.Label Label493
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label493; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskITRUpan;
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mskITRUpan; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        private System.Windows.Forms.Label _Label494;
        internal virtual System.Windows.Forms.Label Label494
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label494; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUITRType;
        internal virtual System.Windows.Forms.ComboBox cboITRUITRType
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboITRUITRType; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprITRUReturn; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprReturn_Advance);
                MouseEventHandler value3 = new MouseEventHandler(sprITRUReturn_MouseDown);
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= value2;
                    _sprITRUReturn.MouseDown -= value3;
                }
                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += value2;
                    _sprITRUReturn.MouseDown += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprITRUReturn_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboITRUTaxReturn; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxReturn = value;
            }
        }



    }
}
