using System;
using System.Drawing.Imaging;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using System.Xml.XPath;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic.ApplicationServices;

namespace ElveTra;

public partial class frmITR3U_24 : Form
{
    [AccessedThroughProperty("Label369")]
    private Label _Label369;

    [AccessedThroughProperty("Label366")]
    private Label _Label366;

    [AccessedThroughProperty("Label234")]
    private Label _Label234;

    [AccessedThroughProperty("txtIncChrgAtSpecialRate")]
    private TextBox _txtIncChrgAtSpecialRate;

    [AccessedThroughProperty("txtWinningFromLotteries")]
    private TextBox _txtWinningFromLotteries;

    [AccessedThroughProperty("Label233")]
    private Label _Label233;

    [AccessedThroughProperty("Label232")]
    private Label _Label232;

    [AccessedThroughProperty("Label149")]
    private Label _Label149;

    [AccessedThroughProperty("Label154")]
    private Label _Label154;

    [AccessedThroughProperty("spr80RA")]
    private FpSpread _spr80RA;

    [AccessedThroughProperty("spr80RA_Sheet1")]
    private SheetView _spr80RA_Sheet1;

    [AccessedThroughProperty("txt80RAOthMode")]
    private TextBox _txt80RAOthMode;

    [AccessedThroughProperty("txt80RACash")]
    private TextBox _txt80RACash;

    [AccessedThroughProperty("txt80RAEligibleDon")]
    private TextBox _txt80RAEligibleDon;

    [AccessedThroughProperty("txt8RADonation")]
    private TextBox _txt8RADonation;

    [AccessedThroughProperty("Label235")]
    private Label _Label235;

    [AccessedThroughProperty("txtExemptDTAA")]
    private TextBox _txtExemptDTAA;

    [AccessedThroughProperty("sprEmtDTAA")]
    private FpSpread _sprEmtDTAA;

    [AccessedThroughProperty("sprEmtDTAA_Sheet1")]
    private SheetView _sprEmtDTAA_Sheet1;

    [AccessedThroughProperty("Label236")]
    private Label _Label236;

    [AccessedThroughProperty("sprEIagri")]
    private FpSpread _sprEIagri;

    [AccessedThroughProperty("sprEIagri_Sheet1")]
    private SheetView _sprEIagri_Sheet1;

    [AccessedThroughProperty("Label188")]
    private Label _Label188;

    [AccessedThroughProperty("txtExemptPass")]
    private TextBox _txtExemptPass;

    [AccessedThroughProperty("Label296")]
    private Label _Label296;

    [AccessedThroughProperty("Label349")]
    private Label _Label349;

    [AccessedThroughProperty("Label306")]
    private Label _Label306;

    [AccessedThroughProperty("Label297")]
    private Label _Label297;

    [AccessedThroughProperty("sprSchITR2FA4")]
    private FpSpread _sprSchITR2FA4;

    [AccessedThroughProperty("sprSchITR2FA4_Sheet1")]
    private SheetView _sprSchITR2FA4_Sheet1;

    [AccessedThroughProperty("sprSchITR2FA3")]
    private FpSpread _sprSchITR2FA3;

    [AccessedThroughProperty("sprSchITR2FA3_Sheet1")]
    private SheetView _sprSchITR2FA3_Sheet1;

    [AccessedThroughProperty("sprSchITR2FA2")]
    private FpSpread _sprSchITR2FA2;

    [AccessedThroughProperty("sprSchITR2FA2_Sheet1")]
    private SheetView _sprSchITR2FA2_Sheet1;

    [AccessedThroughProperty("TabPage29")]
    private TabPage _TabPage29;

    [AccessedThroughProperty("sprManuAc")]
    private FpSpread _sprManuAc;

    [AccessedThroughProperty("sprManuAc_Sheet1")]
    private SheetView _sprManuAc_Sheet1;

    [AccessedThroughProperty("sprTrading")]
    private FpSpread _sprTrading;

    [AccessedThroughProperty("sprTrading_Sheet1")]
    private SheetView _sprTrading_Sheet1;

    [AccessedThroughProperty("sprSTCGLand")]
    private FpSpread _sprSTCGLand;

    [AccessedThroughProperty("sprSTCGLand_Sheet1")]
    private SheetView _sprSTCGLand_Sheet1;

    [AccessedThroughProperty("sprLTCGLand")]
    private FpSpread _sprLTCGLand;

    [AccessedThroughProperty("sprLTCGLand_Sheet1")]
    private SheetView _sprLTCGLand_Sheet1;

    [AccessedThroughProperty("grbITRDetails")]
    private GroupBox _grbITRDetails;

    internal virtual Label Label369
    {
        get
        {
            return _Label369;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label369 = value;
        }
    }

    internal virtual Label Label366
    {
        get
        {
            return _Label366;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label366 = value;
        }
    }

    internal virtual Label Label234
    {
        get
        {
            return _Label234;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label234 = value;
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

    internal virtual Label Label233
    {
        get
        {
            return _Label233;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label233 = value;
        }
    }

    internal virtual Label Label232
    {
        get
        {
            return _Label232;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label232 = value;
        }
    }

    internal virtual Label Label149
    {
        get
        {
            return _Label149;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label149 = value;
        }
    }

    internal virtual Label Label154
    {
        get
        {
            return _Label154;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label154 = value;
        }
    }

    internal virtual FpSpread spr80RA
    {
        get
        {
            return _spr80RA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = spr80RA_Advance;
            MouseEventHandler value3 = spr80RA_MouseDown;
            ChangeEventHandler value4 = spr80RA_Change;
            EditorNotifyEventHandler value5 = spr80RA_EditChange;
            EventHandler value6 = spr80RA_Enter;
            EventHandler value7 = spr80RA_Leave;
            FpSpread fpSpread = _spr80RA;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                ((Control)fpSpread).MouseDown -= value3;
                fpSpread.Change -= value4;
                fpSpread.EditChange -= value5;
                ((Control)fpSpread).Enter -= value6;
                ((Control)fpSpread).Leave -= value7;
            }

            _spr80RA = value;
            fpSpread = _spr80RA;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                ((Control)fpSpread).MouseDown += value3;
                fpSpread.Change += value4;
                fpSpread.EditChange += value5;
                ((Control)fpSpread).Enter += value6;
                ((Control)fpSpread).Leave += value7;
            }
        }
    }

    internal virtual SheetView spr80RA_Sheet1
    {
        get
        {
            return _spr80RA_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80RA_Sheet1 = value;
        }
    }

    internal virtual TextBox txt80RAOthMode
    {
        get
        {
            return _txt80RAOthMode;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80RAOthMode = value;
        }
    }

    internal virtual TextBox txt80RACash
    {
        get
        {
            return _txt80RACash;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80RACash = value;
        }
    }

    internal virtual TextBox txt80RAEligibleDon
    {
        get
        {
            return _txt80RAEligibleDon;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80RAEligibleDon = value;
        }
    }

    internal virtual TextBox txt8RADonation
    {
        get
        {
            return _txt8RADonation;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt8RADonation = value;
        }
    }

    internal virtual Label Label235
    {
        get
        {
            return _Label235;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label235 = value;
        }
    }

    internal virtual TextBox txtExemptDTAA
    {
        get
        {
            return _txtExemptDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOtherExemptIncome_TextChanged;
            TextBox txtExemptDTAA = _txtExemptDTAA;
            if (txtExemptDTAA != null)
            {
                txtExemptDTAA.TextChanged -= value2;
            }

            _txtExemptDTAA = value;
            txtExemptDTAA = _txtExemptDTAA;
            if (txtExemptDTAA != null)
            {
                txtExemptDTAA.TextChanged += value2;
            }
        }
    }

    internal virtual FpSpread sprEmtDTAA
    {
        get
        {
            return _sprEmtDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprEmtDTAA_Change;
            EditorNotifyEventHandler value3 = sprEmtDTAA_ComboCloseUp;
            AdvanceEventHandler value4 = sprEmtDTAA_Advance;
            EventHandler value5 = sprEmtDTAA_Enter;
            EventHandler value6 = sprEmtDTAA_Leave;
            MouseEventHandler value7 = sprEmtDTAA_MouseDown;
            FpSpread fpSpread = _sprEmtDTAA;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.Advance -= value4;
                ((Control)fpSpread).Enter -= value5;
                ((Control)fpSpread).Leave -= value6;
                ((Control)fpSpread).MouseDown -= value7;
            }

            _sprEmtDTAA = value;
            fpSpread = _sprEmtDTAA;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.Advance += value4;
                ((Control)fpSpread).Enter += value5;
                ((Control)fpSpread).Leave += value6;
                ((Control)fpSpread).MouseDown += value7;
            }
        }
    }

    internal virtual SheetView sprEmtDTAA_Sheet1
    {
        get
        {
            return _sprEmtDTAA_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprEmtDTAA_Sheet1 = value;
        }
    }

    internal virtual Label Label236
    {
        get
        {
            return _Label236;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label236 = value;
        }
    }

    internal virtual FpSpread sprEIagri
    {
        get
        {
            return _sprEIagri;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprEIagri_Advance;
            EventHandler value3 = sprEIagri_Enter;
            EventHandler value4 = sprEIagri_Leave;
            MouseEventHandler value5 = sprEIagri_MouseDown;
            FpSpread fpSpread = _sprEIagri;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                ((Control)fpSpread).Enter -= value3;
                ((Control)fpSpread).Leave -= value4;
                ((Control)fpSpread).MouseDown -= value5;
            }

            _sprEIagri = value;
            fpSpread = _sprEIagri;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                ((Control)fpSpread).Enter += value3;
                ((Control)fpSpread).Leave += value4;
                ((Control)fpSpread).MouseDown += value5;
            }
        }
    }

    internal virtual SheetView sprEIagri_Sheet1
    {
        get
        {
            return _sprEIagri_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprEIagri_Sheet1 = value;
        }
    }

    internal virtual Label Label188
    {
        get
        {
            return _Label188;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label188 = value;
        }
    }

    internal virtual TextBox txtExemptPass
    {
        get
        {
            return _txtExemptPass;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOtherExemptIncome_TextChanged;
            TextBox txtExemptPass = _txtExemptPass;
            if (txtExemptPass != null)
            {
                txtExemptPass.TextChanged -= value2;
            }

            _txtExemptPass = value;
            txtExemptPass = _txtExemptPass;
            if (txtExemptPass != null)
            {
                txtExemptPass.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label296
    {
        get
        {
            return _Label296;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label296 = value;
        }
    }

    internal virtual Label Label349
    {
        get
        {
            return _Label349;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label349 = value;
        }
    }

    internal virtual Label Label306
    {
        get
        {
            return _Label306;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label306 = value;
        }
    }

    internal virtual Label Label297
    {
        get
        {
            return _Label297;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label297 = value;
        }
    }

    internal virtual FpSpread sprSchITR2FA4
    {
        get
        {
            return _sprSchITR2FA4;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EditorNotifyEventHandler value2 = sprSchITR2FA4_ComboCloseUp;
            MouseEventHandler value3 = sprSchITR2FA4_MouseDown;
            EventHandler value4 = sprSchITR2FA4_Enter;
            EventHandler value5 = sprSchITR2FA4_Leave;
            FpSpread fpSpread = _sprSchITR2FA4;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp -= value2;
                ((Control)fpSpread).MouseDown -= value3;
                ((Control)fpSpread).Enter -= value4;
                ((Control)fpSpread).Leave -= value5;
            }

            _sprSchITR2FA4 = value;
            fpSpread = _sprSchITR2FA4;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp += value2;
                ((Control)fpSpread).MouseDown += value3;
                ((Control)fpSpread).Enter += value4;
                ((Control)fpSpread).Leave += value5;
            }
        }
    }

    internal virtual SheetView sprSchITR2FA4_Sheet1
    {
        get
        {
            return _sprSchITR2FA4_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FA4_Sheet1 = value;
        }
    }

    internal virtual FpSpread sprSchITR2FA3
    {
        get
        {
            return _sprSchITR2FA3;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EditorNotifyEventHandler value2 = sprSchITR2FA3_ComboCloseUp;
            MouseEventHandler value3 = sprSchITR2FA3_MouseDown;
            EventHandler value4 = sprSchITR2FA3_Enter;
            EventHandler value5 = sprSchITR2FA3_Leave;
            FpSpread fpSpread = _sprSchITR2FA3;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp -= value2;
                ((Control)fpSpread).MouseDown -= value3;
                ((Control)fpSpread).Enter -= value4;
                ((Control)fpSpread).Leave -= value5;
            }

            _sprSchITR2FA3 = value;
            fpSpread = _sprSchITR2FA3;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp += value2;
                ((Control)fpSpread).MouseDown += value3;
                ((Control)fpSpread).Enter += value4;
                ((Control)fpSpread).Leave += value5;
            }
        }
    }

    internal virtual SheetView sprSchITR2FA3_Sheet1
    {
        get
        {
            return _sprSchITR2FA3_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FA3_Sheet1 = value;
        }
    }

    internal virtual FpSpread sprSchITR2FA2
    {
        get
        {
            return _sprSchITR2FA2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EditorNotifyEventHandler value2 = sprSchITR2FA2_ComboCloseUp;
            MouseEventHandler value3 = sprSchITR2FA2_MouseDown;
            EventHandler value4 = sprSchITR2FA2_Enter;
            EventHandler value5 = sprSchITR2FA2_Leave;
            FpSpread fpSpread = _sprSchITR2FA2;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp -= value2;
                ((Control)fpSpread).MouseDown -= value3;
                ((Control)fpSpread).Enter -= value4;
                ((Control)fpSpread).Leave -= value5;
            }

            _sprSchITR2FA2 = value;
            fpSpread = _sprSchITR2FA2;
            if (fpSpread != null)
            {
                fpSpread.ComboCloseUp += value2;
                ((Control)fpSpread).MouseDown += value3;
                ((Control)fpSpread).Enter += value4;
                ((Control)fpSpread).Leave += value5;
            }
        }
    }

    internal virtual SheetView sprSchITR2FA2_Sheet1
    {
        get
        {
            return _sprSchITR2FA2_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FA2_Sheet1 = value;
        }
    }

    internal virtual TabPage TabPage29
    {
        get
        {
            return _TabPage29;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage29 = value;
        }
    }

    internal virtual FpSpread sprManuAc
    {
        get
        {
            return _sprManuAc;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprManu_Ac_Ind_Change;
            FpSpread fpSpread = _sprManuAc;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }

            _sprManuAc = value;
            fpSpread = _sprManuAc;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    internal virtual SheetView sprManuAc_Sheet1
    {
        get
        {
            return _sprManuAc_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprManuAc_Sheet1 = value;
        }
    }

    internal virtual FpSpread sprTrading
    {
        get
        {
            return _sprTrading;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            ChangeEventHandler value2 = sprTrading_Change;
            EditorNotifyEventHandler value3 = sprTrading_ButtonClicked;
            FpSpread fpSpread = _sprTrading;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.ButtonClicked -= value3;
            }

            _sprTrading = value;
            fpSpread = _sprTrading;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
                fpSpread.ButtonClicked += value3;
            }
        }
    }

    internal virtual SheetView sprTrading_Sheet1
    {
        get
        {
            return _sprTrading_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprTrading_Sheet1 = value;
        }
    }

    internal virtual FpSpread sprSTCGLand
    {
        get
        {
            return _sprSTCGLand;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EditorNotifyEventHandler value2 = sprSTCGLand_ButtonClicked;
            ChangeEventHandler value3 = sprSTCGLand_Change;
            AdvanceEventHandler value4 = sprSTCGLand_Advance;
            FpSpread fpSpread = _sprSTCGLand;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked -= value2;
                fpSpread.Change -= value3;
                fpSpread.Advance -= value4;
            }

            _sprSTCGLand = value;
            fpSpread = _sprSTCGLand;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked += value2;
                fpSpread.Change += value3;
                fpSpread.Advance += value4;
            }
        }
    }

    internal virtual SheetView sprSTCGLand_Sheet1
    {
        get
        {
            return _sprSTCGLand_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSTCGLand_Sheet1 = value;
        }
    }

    internal virtual FpSpread sprLTCGLand
    {
        get
        {
            return _sprLTCGLand;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EditorNotifyEventHandler value2 = sprLTCGLand_ButtonClicked;
            ChangeEventHandler value3 = sprLTCGLand_Change;
            AdvanceEventHandler value4 = sprLTCGLand_Advance;
            FpSpread fpSpread = _sprLTCGLand;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked -= value2;
                fpSpread.Change -= value3;
                fpSpread.Advance -= value4;
            }

            _sprLTCGLand = value;
            fpSpread = _sprLTCGLand;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked += value2;
                fpSpread.Change += value3;
                fpSpread.Advance += value4;
            }
        }
    }

    internal virtual SheetView sprLTCGLand_Sheet1
    {
        get
        {
            return _sprLTCGLand_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprLTCGLand_Sheet1 = value;
        }
    }

    internal virtual GroupBox grbITRDetails
    {
        get
        {
            return _grbITRDetails;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _grbITRDetails = value;
        }
    }
}
