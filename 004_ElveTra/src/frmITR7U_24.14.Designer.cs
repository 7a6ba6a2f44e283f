using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7U_24 : Form
{
    [AccessedThroughProperty("txtExpensesSec57")]
    private TextBox _txtExpensesSec57;

    [AccessedThroughProperty("txtOS69D")]
    private TextBox _txtOS69D;

    [AccessedThroughProperty("txtDepreciationSec57")]
    private TextBox _txtDepreciationSec57;

    [AccessedThroughProperty("Label731")]
    private Label _Label731;

    [AccessedThroughProperty("Label732")]
    private Label _Label732;

    [AccessedThroughProperty("Label733")]
    private Label _Label733;

    [AccessedThroughProperty("Label734")]
    private Label _Label734;

    [AccessedThroughProperty("Label556")]
    private Label _Label556;

    [AccessedThroughProperty("Label557")]
    private Label _Label557;

    [AccessedThroughProperty("txtOS_SI_PassIncome")]
    private TextBox _txtOS_SI_PassIncome;

    [AccessedThroughProperty("txtOSTotSI")]
    private TextBox _txtOSTotSI;

    [AccessedThroughProperty("txtOS68")]
    private TextBox _txtOS68;

    [AccessedThroughProperty("txtOS69")]
    private TextBox _txtOS69;

    [AccessedThroughProperty("txtOS69A")]
    private TextBox _txtOS69A;

    [AccessedThroughProperty("txtOS69B")]
    private TextBox _txtOS69B;

    [AccessedThroughProperty("txtOS69C")]
    private TextBox _txtOS69C;

    [AccessedThroughProperty("txtOSTot115BBE")]
    private TextBox _txtOSTot115BBE;

    [AccessedThroughProperty("txtDTAA")]
    private TextBox _txtDTAA;

    [AccessedThroughProperty("Label558")]
    private Label _Label558;

    [AccessedThroughProperty("sprOSSI")]
    private FpSpread _sprOSSI;

    [AccessedThroughProperty("sprOSSI_Sheet1")]
    private SheetView _sprOSSI_Sheet1;

    [AccessedThroughProperty("Label682")]
    private Label _Label682;

    [AccessedThroughProperty("Label683")]
    private Label _Label683;

    [AccessedThroughProperty("Label684")]
    private Label _Label684;

    [AccessedThroughProperty("Label685")]
    private Label _Label685;

    [AccessedThroughProperty("Label692")]
    private Label _Label692;

    [AccessedThroughProperty("Label693")]
    private Label _Label693;

    [AccessedThroughProperty("Label694")]
    private Label _Label694;

    [AccessedThroughProperty("Label695")]
    private Label _Label695;

    [AccessedThroughProperty("txtIncChrgAtSpecialRate")]
    private TextBox _txtIncChrgAtSpecialRate;

    [AccessedThroughProperty("txtWinningFromLotteries")]
    private TextBox _txtWinningFromLotteries;

    [AccessedThroughProperty("Label696")]
    private Label _Label696;

    [AccessedThroughProperty("Label700")]
    private Label _Label700;

    [AccessedThroughProperty("sprOS2")]
    private FpSpread _sprOS2;

    [AccessedThroughProperty("sprOS2_Sheet1")]
    private SheetView _sprOS2_Sheet1;

    [AccessedThroughProperty("Label701")]
    private Label _Label701;

    [AccessedThroughProperty("txtOtherGrossIncome")]
    private TextBox _txtOtherGrossIncome;

    [AccessedThroughProperty("Label539")]
    private Label _Label539;

    [AccessedThroughProperty("Label540")]
    private Label _Label540;

    [AccessedThroughProperty("txtOSOthers")]
    private TextBox _txtOSOthers;

    [AccessedThroughProperty("Label541")]
    private Label _Label541;

    [AccessedThroughProperty("sprOSOther")]
    private FpSpread _sprOSOther;

    [AccessedThroughProperty("sprOSOther_Sheet1")]
    private SheetView _sprOSOther_Sheet1;

    [AccessedThroughProperty("txtanyotherpropinadeqcons562x")]
    private TextBox _txtanyotherpropinadeqcons562x;

    [AccessedThroughProperty("txtanyotherpropwithoutcons562x")]
    private TextBox _txtanyotherpropwithoutcons562x;

    [AccessedThroughProperty("txtimmovpropinadeqcons562x")]
    private TextBox _txtimmovpropinadeqcons562x;

    [AccessedThroughProperty("txtimmovpropwithoutcons562x")]
    private TextBox _txtimmovpropwithoutcons562x;

    [AccessedThroughProperty("txtOSaggrtvaluewithoutcons562x")]
    private TextBox _txtOSaggrtvaluewithoutcons562x;

    [AccessedThroughProperty("Label542")]
    private Label _Label542;

    [AccessedThroughProperty("Label545")]
    private Label _Label545;

    [AccessedThroughProperty("Label546")]
    private Label _Label546;

    [AccessedThroughProperty("Label547")]
    private Label _Label547;

    [AccessedThroughProperty("Label548")]
    private Label _Label548;

    internal virtual TextBox txtDepreciationSec57
    {
        get
        {
            return _txtDepreciationSec57;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtExpensesSec57_TextChanged;
            TextBox txtDepreciationSec = _txtDepreciationSec57;
            if (txtDepreciationSec != null)
            {
                txtDepreciationSec.TextChanged -= value2;
            }
            _txtDepreciationSec57 = value;
            txtDepreciationSec = _txtDepreciationSec57;
            if (txtDepreciationSec != null)
            {
                txtDepreciationSec.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtExpensesSec57
    {
        get
        {
            return _txtExpensesSec57;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtExpensesSec57_TextChanged;
            TextBox txtExpensesSec = _txtExpensesSec57;
            if (txtExpensesSec != null)
            {
                txtExpensesSec.TextChanged -= value2;
            }
            _txtExpensesSec57 = value;
            txtExpensesSec = _txtExpensesSec57;
            if (txtExpensesSec != null)
            {
                txtExpensesSec.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label731
    {
        get
        {
            return _Label731;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label731 = value;
        }
    }

    internal virtual Label Label732
    {
        get
        {
            return _Label732;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label732 = value;
        }
    }

    internal virtual Label Label733
    {
        get
        {
            return _Label733;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label733 = value;
        }
    }

    internal virtual Label Label734
    {
        get
        {
            return _Label734;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label734 = value;
        }
    }

    internal virtual TextBox txtDTAA
    {
        get
        {
            return _txtDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtDTAA = _txtDTAA;
            if (txtDTAA != null)
            {
                txtDTAA.TextChanged -= value2;
            }
            _txtDTAA = value;
            txtDTAA = _txtDTAA;
            if (txtDTAA != null)
            {
                txtDTAA.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label556
    {
        get
        {
            return _Label556;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label556 = value;
        }
    }

    internal virtual Label Label557
    {
        get
        {
            return _Label557;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label557 = value;
        }
    }

    internal virtual TextBox txtOS_SI_PassIncome
    {
        get
        {
            return _txtOS_SI_PassIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
            if (txtOS_SI_PassIncome != null)
            {
                txtOS_SI_PassIncome.TextChanged -= value2;
            }
            _txtOS_SI_PassIncome = value;
            txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
            if (txtOS_SI_PassIncome != null)
            {
                txtOS_SI_PassIncome.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS69D
    {
        get
        {
            return _txtOS69D;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS69D = _txtOS69D;
            if (txtOS69D != null)
            {
                txtOS69D.TextChanged -= value2;
            }
            _txtOS69D = value;
            txtOS69D = _txtOS69D;
            if (txtOS69D != null)
            {
                txtOS69D.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOSTotSI
    {
        get
        {
            return _txtOSTotSI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
            TextBox txtOSTotSI = _txtOSTotSI;
            if (txtOSTotSI != null)
            {
                txtOSTotSI.TextChanged -= value2;
            }
            _txtOSTotSI = value;
            txtOSTotSI = _txtOSTotSI;
            if (txtOSTotSI != null)
            {
                txtOSTotSI.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS68
    {
        get
        {
            return _txtOS68;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS = _txtOS68;
            if (txtOS != null)
            {
                txtOS.TextChanged -= value2;
            }
            _txtOS68 = value;
            txtOS = _txtOS68;
            if (txtOS != null)
            {
                txtOS.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS69
    {
        get
        {
            return _txtOS69;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS = _txtOS69;
            if (txtOS != null)
            {
                txtOS.TextChanged -= value2;
            }
            _txtOS69 = value;
            txtOS = _txtOS69;
            if (txtOS != null)
            {
                txtOS.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS69A
    {
        get
        {
            return _txtOS69A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS69A = _txtOS69A;
            if (txtOS69A != null)
            {
                txtOS69A.TextChanged -= value2;
            }
            _txtOS69A = value;
            txtOS69A = _txtOS69A;
            if (txtOS69A != null)
            {
                txtOS69A.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS69B
    {
        get
        {
            return _txtOS69B;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS69B = _txtOS69B;
            if (txtOS69B != null)
            {
                txtOS69B.TextChanged -= value2;
            }
            _txtOS69B = value;
            txtOS69B = _txtOS69B;
            if (txtOS69B != null)
            {
                txtOS69B.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOS69C
    {
        get
        {
            return _txtOS69C;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOS68_TextChanged;
            TextBox txtOS69C = _txtOS69C;
            if (txtOS69C != null)
            {
                txtOS69C.TextChanged -= value2;
            }
            _txtOS69C = value;
            txtOS69C = _txtOS69C;
            if (txtOS69C != null)
            {
                txtOS69C.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOSTot115BBE
    {
        get
        {
            return _txtOSTot115BBE;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtOSTot115BBE = _txtOSTot115BBE;
            if (txtOSTot115BBE != null)
            {
                txtOSTot115BBE.TextChanged -= value2;
            }
            _txtOSTot115BBE = value;
            txtOSTot115BBE = _txtOSTot115BBE;
            if (txtOSTot115BBE != null)
            {
                txtOSTot115BBE.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label558
    {
        get
        {
            return _Label558;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label558 = value;
        }
    }

    internal virtual FpSpread sprOSSI
    {
        get
        {
            return _sprOSSI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprOSSI_Change;
            AdvanceEventHandler value3 = sprOSSI_Advance;
            MouseEventHandler value4 = sprOSSI_MouseDown;
            FpSpread fpSpread = _sprOSSI;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.Advance -= value3;
                fpSpread.MouseDown -= value4;
            }
            _sprOSSI = value;
            fpSpread = _sprOSSI;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
                fpSpread.Advance += value3;
                fpSpread.MouseDown += value4;
            }
        }
    }

    internal virtual SheetView sprOSSI_Sheet1
    {
        get
        {
            return _sprOSSI_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprOSSI_Sheet1 = value;
        }
    }

    internal virtual Label Label682
    {
        get
        {
            return _Label682;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label682 = value;
        }
    }

    internal virtual Label Label683
    {
        get
        {
            return _Label683;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label683 = value;
        }
    }

    internal virtual Label Label684
    {
        get
        {
            return _Label684;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label684 = value;
        }
    }

    internal virtual Label Label685
    {
        get
        {
            return _Label685;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label685 = value;
        }
    }

    internal virtual Label Label692
    {
        get
        {
            return _Label692;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label692 = value;
        }
    }

    internal virtual Label Label693
    {
        get
        {
            return _Label693;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label693 = value;
        }
    }

    internal virtual Label Label694
    {
        get
        {
            return _Label694;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label694 = value;
        }
    }

    internal virtual Label Label695
    {
        get
        {
            return _Label695;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label695 = value;
        }
    }

    internal virtual TextBox txtIncChrgAtSpecialRate
    {
        get
        {
            return _txtIncChrgAtSpecialRate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
            if (txtIncChrgAtSpecialRate != null)
            {
                txtIncChrgAtSpecialRate.TextChanged -= value2;
            }
            _txtIncChrgAtSpecialRate = value;
            txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
            if (txtIncChrgAtSpecialRate != null)
            {
                txtIncChrgAtSpecialRate.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtWinningFromLotteries
    {
        get
        {
            return _txtWinningFromLotteries;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtWinningFromLotteries = _txtWinningFromLotteries;
            if (txtWinningFromLotteries != null)
            {
                txtWinningFromLotteries.TextChanged -= value2;
            }
            _txtWinningFromLotteries = value;
            txtWinningFromLotteries = _txtWinningFromLotteries;
            if (txtWinningFromLotteries != null)
            {
                txtWinningFromLotteries.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label696
    {
        get
        {
            return _Label696;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label696 = value;
        }
    }

    internal virtual Label Label700
    {
        get
        {
            return _Label700;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label700 = value;
        }
    }

    internal virtual FpSpread sprOS2
    {
        get
        {
            return _sprOS2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprOS2_Change;
            MouseEventHandler value3 = sprOS2_MouseDown;
            FpSpread fpSpread = _sprOS2;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.MouseDown -= value3;
            }
            _sprOS2 = value;
            fpSpread = _sprOS2;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
                fpSpread.MouseDown += value3;
            }
        }
    }

    internal virtual SheetView sprOS2_Sheet1
    {
        get
        {
            return _sprOS2_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprOS2_Sheet1 = value;
        }
    }

    internal virtual Label Label701
    {
        get
        {
            return _Label701;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label701 = value;
        }
    }

    internal virtual TextBox txtOtherGrossIncome
    {
        get
        {
            return _txtOtherGrossIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOtherGrossIncome_TextChanged;
            TextBox txtOtherGrossIncome = _txtOtherGrossIncome;
            if (txtOtherGrossIncome != null)
            {
                txtOtherGrossIncome.TextChanged -= value2;
            }
            _txtOtherGrossIncome = value;
            txtOtherGrossIncome = _txtOtherGrossIncome;
            if (txtOtherGrossIncome != null)
            {
                txtOtherGrossIncome.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label539
    {
        get
        {
            return _Label539;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label539 = value;
        }
    }

    internal virtual Label Label540
    {
        get
        {
            return _Label540;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label540 = value;
        }
    }

    internal virtual TextBox txtOSOthers
    {
        get
        {
            return _txtOSOthers;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtDividendsIncome_TextChanged;
            TextBox txtOSOthers = _txtOSOthers;
            if (txtOSOthers != null)
            {
                txtOSOthers.TextChanged -= value2;
            }
            _txtOSOthers = value;
            txtOSOthers = _txtOSOthers;
            if (txtOSOthers != null)
            {
                txtOSOthers.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label541
    {
        get
        {
            return _Label541;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label541 = value;
        }
    }

    internal virtual FpSpread sprOSOther
    {
        get
        {
            return _sprOSOther;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprOSOther_Change;
            AdvanceEventHandler value3 = sprOSOther_Advance;
            FpSpread fpSpread = _sprOSOther;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.Advance -= value3;
            }
            _sprOSOther = value;
            fpSpread = _sprOSOther;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
                fpSpread.Advance += value3;
            }
        }
    }

    internal virtual SheetView sprOSOther_Sheet1
    {
        get
        {
            return _sprOSOther_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprOSOther_Sheet1 = value;
        }
    }

    internal virtual TextBox txtanyotherpropinadeqcons562x
    {
        get
        {
            return _txtanyotherpropinadeqcons562x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
            TextBox txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
            if (txtanyotherpropinadeqcons562x != null)
            {
                txtanyotherpropinadeqcons562x.TextChanged -= value2;
            }
            _txtanyotherpropinadeqcons562x = value;
            txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
            if (txtanyotherpropinadeqcons562x != null)
            {
                txtanyotherpropinadeqcons562x.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtanyotherpropwithoutcons562x
    {
        get
        {
            return _txtanyotherpropwithoutcons562x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
            TextBox txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
            if (txtanyotherpropwithoutcons562x != null)
            {
                txtanyotherpropwithoutcons562x.TextChanged -= value2;
            }
            _txtanyotherpropwithoutcons562x = value;
            txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
            if (txtanyotherpropwithoutcons562x != null)
            {
                txtanyotherpropwithoutcons562x.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtimmovpropinadeqcons562x
    {
        get
        {
            return _txtimmovpropinadeqcons562x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
            TextBox txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
            if (txtimmovpropinadeqcons562x != null)
            {
                txtimmovpropinadeqcons562x.TextChanged -= value2;
            }
            _txtimmovpropinadeqcons562x = value;
            txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
            if (txtimmovpropinadeqcons562x != null)
            {
                txtimmovpropinadeqcons562x.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtimmovpropwithoutcons562x
    {
        get
        {
            return _txtimmovpropwithoutcons562x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
            TextBox txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
            if (txtimmovpropwithoutcons562x != null)
            {
                txtimmovpropwithoutcons562x.TextChanged -= value2;
            }
            _txtimmovpropwithoutcons562x = value;
            txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
            if (txtimmovpropwithoutcons562x != null)
            {
                txtimmovpropwithoutcons562x.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOSaggrtvaluewithoutcons562x
    {
        get
        {
            return _txtOSaggrtvaluewithoutcons562x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
            TextBox txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
            if (txtOSaggrtvaluewithoutcons562x != null)
            {
                txtOSaggrtvaluewithoutcons562x.TextChanged -= value2;
            }
            _txtOSaggrtvaluewithoutcons562x = value;
            txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
            if (txtOSaggrtvaluewithoutcons562x != null)
            {
                txtOSaggrtvaluewithoutcons562x.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label542
    {
        get
        {
            return _Label542;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label542 = value;
        }
    }

    internal virtual Label Label545
    {
        get
        {
            return _Label545;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label545 = value;
        }
    }

    internal virtual Label Label546
    {
        get
        {
            return _Label546;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label546 = value;
        }
    }

    internal virtual Label Label547
    {
        get
        {
            return _Label547;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label547 = value;
        }
    }

    internal virtual Label Label548
    {
        get
        {
            return _Label548;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label548 = value;
        }
    }

}
