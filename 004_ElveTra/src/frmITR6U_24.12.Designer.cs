using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR6U_24 : Form
{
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

    internal virtual Label Label368
    {
        get
        {
            return _Label368;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label368 = value;
        }
    }

    internal virtual Label Label367
    {
        get
        {
            return _Label367;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label367 = value;
        }
    }

    internal virtual Label Label370
    {
        get
        {
            return _Label370;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label370 = value;
        }
    }

    internal virtual Label Label371
    {
        get
        {
            return _Label371;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label371 = value;
        }
    }

    internal virtual Label Label372
    {
        get
        {
            return _Label372;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label372 = value;
        }
    }

    internal virtual ComboBox cboUnderLiquidation
    {
        get
        {
            return _cboUnderLiquidation;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboUnderLiquidation = value;
        }
    }

    internal virtual ComboBox cboIsIfsc
    {
        get
        {
            return _cboIsIfsc;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboIsIfsc = value;
        }
    }

    internal virtual ComboBox cboRegistratedLaw
    {
        get
        {
            return _cboRegistratedLaw;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboRegistratedLaw = value;
        }
    }

    internal virtual ComboBox cbo90A1
    {
        get
        {
            return _cbo90A1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cbo90A1 = value;
        }
    }

    internal virtual ComboBox cboTurnOver
    {
        get
        {
            return _cboTurnOver;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboTurnOver = value;
        }
    }

    internal virtual ComboBox cbo115BA
    {
        get
        {
            return _cbo115BA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = cbo115BA_TextChanged;
            EventHandler value3 = cbo115BA_SelectedIndexChanged;
            ComboBox cbo = _cbo115BA;
            if (cbo != null)
            {
                cbo.TextChanged -= value2;
                cbo.SelectedIndexChanged -= value3;
            }
            _cbo115BA = value;
            cbo = _cbo115BA;
            if (cbo != null)
            {
                cbo.TextChanged += value2;
                cbo.SelectedIndexChanged += value3;
            }
        }
    }

    internal virtual Label Label373
    {
        get
        {
            return _Label373;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label373 = value;
        }
    }

    internal virtual TextBox txtAuditFirmRegNo
    {
        get
        {
            return _txtAuditFirmRegNo;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtAuditFirmRegNo = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprOL
    {
        get
        {
            return _sprOL;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprOL_ButtonClicked;
            FarPoint.Win.Spread.ChangeEventHandler value3 = sprOL_Change;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprOL;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked -= value2;
                fpSpread.Change -= value3;
            }
            _sprOL = value;
            fpSpread = _sprOL;
            if (fpSpread != null)
            {
                fpSpread.ButtonClicked += value2;
                fpSpread.Change += value3;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprOL_Sheet1
    {
        get
        {
            return _sprOL_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprOL_Sheet1 = value;
        }
    }

    internal virtual Label Label374
    {
        get
        {
            return _Label374;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label374 = value;
        }
    }

    internal virtual TextBox txtSur25
    {
        get
        {
            return _txtSur25;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtSurcharge_TextChanged;
            TextBox textBox = _txtSur25;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            _txtSur25 = value;
            textBox = _txtSur25;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label376
    {
        get
        {
            return _Label376;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label376 = value;
        }
    }

    internal virtual TextBox txtTotalSur
    {
        get
        {
            return _txtTotalSur;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalSur = value;
        }
    }

    internal virtual MaskedTextBox msk92E
    {
        get
        {
            return _msk92E;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _msk92E = value;
        }
    }

    internal virtual CheckBox chk92E
    {
        get
        {
            return _chk92E;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _chk92E = value;
        }
    }

    internal virtual Label Label381
    {
        get
        {
            return _Label381;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label381 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
    {
        get
        {
            return _sprBankForeign;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            MouseEventHandler value2 = sprBankForeign_MouseDown;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprBankForeign;
            if (fpSpread != null)
            {
                fpSpread.MouseDown -= value2;
            }
            _sprBankForeign = value;
            fpSpread = _sprBankForeign;
            if (fpSpread != null)
            {
                fpSpread.MouseDown += value2;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
    {
        get
        {
            return _sprBankForeign_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprBankForeign_Sheet1 = value;
        }
    }

    internal virtual TextBox txtZipCode
    {
        get
        {
            return _txtZipCode;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtZipCode = value;
        }
    }

    internal virtual Label Label382
    {
        get
        {
            return _Label382;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label382 = value;
        }
    }

    internal virtual PictureBox picFin
    {
        get
        {
            return _picFin;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = picFin_Click;
            PictureBox pictureBox = _picFin;
            if (pictureBox != null)
            {
                pictureBox.Click -= value2;
            }
            _picFin = value;
            pictureBox = _picFin;
            if (pictureBox != null)
            {
                pictureBox.Click += value2;
            }
        }
    }

    internal virtual Label Label383
    {
        get
        {
            return _Label383;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label383 = value;
        }
    }

    internal virtual ComboBox cboIAS
    {
        get
        {
            return _cboIAS;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboIAS = value;
        }
    }

    internal virtual TextBox txtCountryCodeMobileNo2
    {
        get
        {
            return _txtCountryCodeMobileNo2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtCountryCodeMobileNo2 = value;
        }
    }

    internal virtual TextBox txtCountryCodeMobileNo1
    {
        get
        {
            return _txtCountryCodeMobileNo1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtCountryCodeMobileNo1 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprOwnership
    {
        get
        {
            return _sprOwnership;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOwnership_Advance;
            FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprOwnership_ComboCloseUp;
            MouseEventHandler value4 = sprOwnership_MouseDown;
            EventHandler value5 = sprOwnership_Leave;
            EventHandler value6 = sprOwnership_Enter;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprOwnership;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.MouseDown -= value4;
                fpSpread.Leave -= value5;
                fpSpread.Enter -= value6;
            }
            _sprOwnership = value;
            fpSpread = _sprOwnership;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.MouseDown += value4;
                fpSpread.Leave += value5;
                fpSpread.Enter += value6;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprOwnership_Sheet1
    {
        get
        {
            return _sprOwnership_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprOwnership_Sheet1 = value;
        }
    }

    internal virtual Label Label384
    {
        get
        {
            return _Label384;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label384 = value;
        }
    }

    internal virtual Label Label418
    {
        get
        {
            return _Label418;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label418 = value;
        }
    }

    internal virtual TextBox txtInt234F
    {
        get
        {
            return _txtInt234F;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            TextBox textBox = _txtInt234F;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            _txtInt234F = value;
            textBox = _txtInt234F;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtInt234C
    {
        get
        {
            return _txtInt234C;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            TextBox textBox = _txtInt234C;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            _txtInt234C = value;
            textBox = _txtInt234C;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtInt234B
    {
        get
        {
            return _txtInt234B;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            TextBox textBox = _txtInt234B;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            _txtInt234B = value;
            textBox = _txtInt234B;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtInt234A
    {
        get
        {
            return _txtInt234A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            TextBox textBox = _txtInt234A;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            _txtInt234A = value;
            textBox = _txtInt234A;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label424
    {
        get
        {
            return _Label424;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label424 = value;
        }
    }

    internal virtual Label Label425
    {
        get
        {
            return _Label425;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label425 = value;
        }
    }

    internal virtual Label Label691
    {
        get
        {
            return _Label691;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label691 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprDPM
    {
        get
        {
            return _sprDPM;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.ChangeEventHandler value2 = sprDPM_Change;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprDPM;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            _sprDPM = value;
            fpSpread = _sprDPM;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
    {
        get
        {
            return _sprDPM_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprDPM_Sheet1 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprDOA
    {
        get
        {
            return _sprDOA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.ChangeEventHandler value2 = sprDOA_Change;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprDOA;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            _sprDOA = value;
            fpSpread = _sprDOA;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
    {
        get
        {
            return _sprDOA_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprDOA_Sheet1 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprDCG
    {
        get
        {
            return _sprDCG;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.ChangeEventHandler value2 = sprDCG_Change;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprDCG;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            _sprDCG = value;
            fpSpread = _sprDCG;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
    {
        get
        {
            return _sprDCG_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprDCG_Sheet1 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprDEP
    {
        get
        {
            return _sprDEP;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.ChangeEventHandler value2 = sprDEP_Change;
            FarPoint.Win.Spread.FpSpread fpSpread = _sprDEP;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            _sprDEP = value;
            fpSpread = _sprDEP;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
    {
        get
        {
            return _sprDEP_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprDEP_Sheet1 = value;
        }
    }

    internal virtual TextBox txtTotalSTCGDTAA
    {
        get
        {
            return _txtTotalSTCGDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalSTCGDTAA = value;
        }
    }

    internal virtual Label Label101
    {
        get
        {
            return _Label101;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label101 = value;
        }
    }

    internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
    {
        get
        {
            return _txtSTCGSpecialRateIndiaDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtSTCGSpecialRateIndiaDTAA = value;
        }
    }

    internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
    {
        get
        {
            return _txtSTCGNotChargeableToTaxDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtSTCGNotChargeableToTaxDTAA = value;
        }
    }

    internal virtual Label Label272
    {
        get
        {
            return _Label272;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label272 = value;
        }
    }

    internal virtual Label Label273
    {
        get
        {
            return _Label273;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label273 = value;
        }
    }

    internal virtual Panel Panel5
    {
        get
        {
            return _Panel5;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Panel5 = value;
        }
    }

    internal virtual Button Button2
    {
        get
        {
            return _Button2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Button2 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread FpSpread6
    {
        get
        {
            return _FpSpread6;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _FpSpread6 = value;
        }
    }
}
