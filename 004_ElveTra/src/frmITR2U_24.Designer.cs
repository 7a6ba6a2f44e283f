using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {

        internal virtual Panel Panel3
        {
            get { return _Panel3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Panel3 = value; }
        }

        internal virtual TabControl TabControl1
        {
            get { return _TabControl1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DrawItemEventHandler tabcontrol1_DrawItemEventHandler = TabControl1_DrawItem;
                EventHandler tabcontrol1_ClickEventHandler = TabControl1_Click;
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem -= tabcontrol1_DrawItemEventHandler;
                    _TabControl1.Click -= tabcontrol1_ClickEventHandler;
                }

                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem += tabcontrol1_DrawItemEventHandler;
                    _TabControl1.Click += tabcontrol1_ClickEventHandler;
                }
            }
        }

        internal virtual TabPage TabPage2
        {
            get { return _TabPage2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage2 = value; }
        }

        internal virtual Button btnPrev
        {
            get { return _btnPrev; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler btnPrev_ClickEventHandler = btnPrev_Click;
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= btnPrev_ClickEventHandler;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += btnPrev_ClickEventHandler;
                }
            }
        }

        internal virtual Button btnNext
        {
            get { return _btnNext; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler btnNext_ClickEventHandler = btnNext_Click;
                if (_btnNext != null)
                {
                    _btnNext.Click -= btnNext_ClickEventHandler;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += btnNext_ClickEventHandler;
                }
            }
        }

        internal virtual Panel Panel1
        {
            get { return _Panel1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Panel1 = value; }
        }

        internal virtual TabPage TabPage3
        {
            get { return _TabPage3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage3 = value; }
        }

        internal virtual TabPage TabPage4
        {
            get { return _TabPage4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage4 = value; }
        }

        internal virtual TabPage TabPage5
        {
            get { return _TabPage5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage5 = value; }
        }

        internal virtual TabPage TabPage6
        {
            get { return _TabPage6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage6 = value; }
        }

        internal virtual TabPage TabPage7
        {
            get { return _TabPage7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage7 = value; }
        }

        internal virtual TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage8 = value; }
        }

        internal virtual TabPage TabPage9
        {
            get { return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage9 = value; }
        }

        internal virtual TabPage TabPage10
        {
            get { return _TabPage10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage10 = value; }
        }

        internal virtual TabPage TabPage11
        {
            get { return _TabPage11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage11 = value; }
        }

        internal virtual TabPage TabPage12
        {
            get { return _TabPage12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage12 = value; }
        }

        internal virtual TabPage TabPage13
        {
            get { return _TabPage13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage13 = value; }
        }

        internal virtual TabPage TabPage14
        {
            get { return _TabPage14; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage14 = value; }
        }

        internal virtual ToolTip ToolTip1
        {
            get { return _ToolTip1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DrawToolTipEventHandler tooltip1_DrawEventHandler = ToolTip1_Draw;
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw -= tooltip1_DrawEventHandler;
                }

                _ToolTip1 = value;
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw += tooltip1_DrawEventHandler;
                }
            }
        }

        internal virtual Label Label50
        {
            get { return _Label50; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label50 = value; }
        }

        internal virtual Label Label49
        {
            get { return _Label49; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label49 = value; }
        }

        internal virtual Label Label48
        {
            get { return _Label48; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label48 = value; }
        }

        internal virtual Label Label47
        {
            get { return _Label47; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label47 = value; }
        }

        internal virtual Label Label46
        {
            get { return _Label46; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label46 = value; }
        }

        internal virtual Label Label45
        {
            get { return _Label45; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label45 = value; }
        }

        internal virtual Label Label44
        {
            get { return _Label44; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label44 = value; }
        }

        internal virtual Label Label43
        {
            get { return _Label43; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label43 = value; }
        }

        internal virtual Label Label42
        {
            get { return _Label42; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label42 = value; }
        }

        internal virtual Label Label41
        {
            get { return _Label41; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label41 = value; }
        }

        internal virtual Label Label40
        {
            get { return _Label40; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label40 = value; }
        }

        internal virtual Label Label39
        {
            get { return _Label39; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label39 = value; }
        }

        internal virtual Label Label38
        {
            get { return _Label38; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label38 = value; }
        }

        internal virtual Label Label37
        {
            get { return _Label37; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label37 = value; }
        }

        internal virtual Label Label36
        {
            get { return _Label36; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label36 = value; }
        }

        internal virtual Label Label35
        {
            get { return _Label35; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label35 = value; }
        }

        internal virtual Label Label60
        {
            get { return _Label60; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label60 = value; }
        }

        internal virtual Label Label59
        {
            get { return _Label59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label59 = value; }
        }

        internal virtual Label Label58
        {
            get { return _Label58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label58 = value; }
        }

        internal virtual Label Label57
        {
            get { return _Label57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label57 = value; }
        }

        internal virtual Label Label56
        {
            get { return _Label56; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label56 = value; }
        }

        internal virtual Label Label55
        {
            get { return _Label55; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label55 = value; }
        }

        internal virtual Label Label54
        {
            get { return _Label54; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label54 = value; }
        }

        internal virtual Label Label52
        {
            get { return _Label52; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label52 = value; }
        }

        internal virtual Label Label51
        {
            get { return _Label51; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label51 = value; }
        }

        internal virtual Label Label61
        {
            get { return _Label61; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label61 = value; }
        }

        internal virtual TextBox txtCGIncome
        {
            get { return _txtCGIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtCGIncome_TextChangedEventHandler = txtCGIncome_TextChanged;
                if (_txtCGIncome != null)
                {
                    _txtCGIncome.TextChanged -= txtCGIncome_TextChangedEventHandler;
                }

                _txtCGIncome = value;
                if (_txtCGIncome != null)
                {
                    _txtCGIncome.TextChanged += txtCGIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG
        {
            get { return _txtLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtLTCG_TextChangedEventHandler = txtTotalSTCG_TextChanged;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged -= txtLTCG_TextChangedEventHandler;
                }

                _txtLTCG = value;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged += txtLTCG_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG20Per
        {
            get { return _txtLTCG20Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtLTCG20Per_TextChangedEventHandler = txtLTCGwithIndex_TextChanged;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged -= txtLTCG20Per_TextChangedEventHandler;
                }

                _txtLTCG20Per = value;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged += txtLTCG20Per_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG10Per
        {
            get { return _txtLTCG10Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtLTCG10Per_TextChangedEventHandler = txtLTCGwithIndex_TextChanged;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged -= txtLTCG10Per_TextChangedEventHandler;
                }

                _txtLTCG10Per = value;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged += txtLTCG10Per_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalSTCG
        {
            get { return _txtTotalSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtTotalSTCG_TextChangedEventHandler = txtTotalSTCG_TextChanged;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged -= txtTotalSTCG_TextChangedEventHandler;
                }

                _txtTotalSTCG = value;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged += txtTotalSTCG_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSTCG30Per
        {
            get { return _txtSTCG30Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtSTCG30Per_TextChangedEventHandler = txtSTCG15Per_TextChanged;
                if (_txtSTCG30Per != null)
                {
                    _txtSTCG30Per.TextChanged -= txtSTCG30Per_TextChangedEventHandler;
                }

                _txtSTCG30Per = value;
                if (_txtSTCG30Per != null)
                {
                    _txtSTCG30Per.TextChanged += txtSTCG30Per_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSTCG15Per
        {
            get { return _txtSTCG15Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtSTCG15Per_TextChangedEventHandler = txtSTCG15Per_TextChanged;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged -= txtSTCG15Per_TextChangedEventHandler;
                }

                _txtSTCG15Per = value;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged += txtSTCG15Per_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtHPIncome
        {
            get { return _txtHPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtHPIncome_TextChangedEventHandler = txtSalIncome_TextChanged;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged -= txtHPIncome_TextChangedEventHandler;
                }

                _txtHPIncome = value;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged += txtHPIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSalIncome
        {
            get { return _txtSalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtSalIncome_TextChangedEventHandler = txtSalIncome_TextChanged;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= txtSalIncome_TextChangedEventHandler;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += txtSalIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceTotalIncome
        {
            get { return _txtBalanceTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtBalanceTotalIncome_TextChangedEventHandler = txtSplIncome_TextChanged;
                EventHandler _txtBalanceTotalIncome_TextChangedEventHandler = txtBalanceTotalIncome_TextChanged;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged -= txtBalanceTotalIncome_TextChangedEventHandler;
                    _txtBalanceTotalIncome.TextChanged -= _txtBalanceTotalIncome_TextChangedEventHandler;
                }

                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged += txtBalanceTotalIncome_TextChangedEventHandler;
                    _txtBalanceTotalIncome.TextChanged += _txtBalanceTotalIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtDeductionChapVIA
        {
            get { return _txtDeductionChapVIA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtDeductionChapVIA_TextChangedEventHandler = txtGrossTotalIncome_TextChanged;
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged -= txtDeductionChapVIA_TextChangedEventHandler;
                }

                _txtDeductionChapVIA = value;
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged += txtDeductionChapVIA_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSplIncome
        {
            get { return _txtSplIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtSplIncome_TextChangedEventHandler = txtSplIncome_TextChanged;
                EventHandler _txtSplIncome_TextChangedEventHandler = txtGrossTotalIncome_TextChanged;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged -= txtSplIncome_TextChangedEventHandler;
                    _txtSplIncome.TextChanged -= _txtSplIncome_TextChangedEventHandler;
                }

                _txtSplIncome = value;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged += txtSplIncome_TextChangedEventHandler;
                    _txtSplIncome.TextChanged += _txtSplIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            get { return _txtGrossTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtGrossTotalIncome_TextChangedEventHandler = txtGrossTotalIncome_TextChanged;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged -= txtGrossTotalIncome_TextChangedEventHandler;
                }

                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged += txtGrossTotalIncome_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBfLossesSetOff
        {
            get { return _txtBfLossesSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtBfLossesSetOff_TextChangedEventHandler = txtBalanceAftSetOff_TextChanged;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged -= txtBfLossesSetOff_TextChangedEventHandler;
                }

                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged += txtBfLossesSetOff_TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceAftSetOff
        {
            get { return _txtBalanceAftSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtBalanceAftSetOff_TextChangedEventHandler = txtBalanceAftSetOff_TextChanged;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged -= txtBalanceAftSetOff_TextChangedEventHandler;
                }

                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged += txtBalanceAftSetOff_TextChangedEventHandler;
                }
            }
        }
    }
}
