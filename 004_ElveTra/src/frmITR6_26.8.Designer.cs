#pragma warning disable 1591

using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get { return _sprSchITR2FAA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchITR2FAA_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label121
        {
            get { return _Label121; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label121 = value; }
        }

        internal virtual System.Windows.Forms.Label Label120
        {
            get { return _Label120; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label120 = value; }
        }

        internal virtual System.Windows.Forms.Label Label119
        {
            get { return _Label119; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label119 = value; }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            get { return _Label118; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label118 = value; }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            get { return _Label117; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label117 = value; }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get { return _Label109; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label109 = value; }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            get { return _mnuOption; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mnuOption = value; }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get { return _mnuInsertRow; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuInsertRow != null)
                    _mnuInsertRow.Click -= mnuInsertRow_Click;
                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                    _mnuInsertRow.Click += mnuInsertRow_Click;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get { return _mnuDeleteRow; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuDeleteRow != null)
                    _mnuDeleteRow.Click -= mnuDeleteRow_Click;
                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                    _mnuDeleteRow.Click += mnuDeleteRow_Click;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get { return _mnuPreview; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuPreview != null)
                    _mnuPreview.Click -= mnuPreview_Click;
                _mnuPreview = value;
                if (_mnuPreview != null)
                    _mnuPreview.Click += mnuPreview_Click;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get { return _mnuPrint; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuPrint != null)
                    _mnuPrint.Click -= mnuPrint_Click;
                _mnuPrint = value;
                if (_mnuPrint != null)
                    _mnuPrint.Click += mnuPrint_Click;
            }
        }

        internal virtual System.Windows.Forms.ComboBox txtAuditorName
        {
            get { return _txtAuditorName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAuditorName != null)
                    _txtAuditorName.SelectedIndexChanged -= txtAuditorName_SelectedIndexChanged;
                _txtAuditorName = value;
                if (_txtAuditorName != null)
                    _txtAuditorName.SelectedIndexChanged += txtAuditorName_SelectedIndexChanged;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAutoCalculatrDEM
        {
            get { return _chkAutoCalculatrDEM; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_chkAutoCalculatrDEM != null)
                    _chkAutoCalculatrDEM.CheckedChanged -= chkAutoCalculatrDEM_CheckedChanged;
                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM != null)
                    _chkAutoCalculatrDEM.CheckedChanged += chkAutoCalculatrDEM_CheckedChanged;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get { return _PicDSC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_PicDSC != null)
                    _PicDSC.Click -= PicDSC_Click;
                _PicDSC = value;
                if (_PicDSC != null)
                    _PicDSC.Click += PicDSC_Click;
            }
        }

        internal virtual System.Windows.Forms.Label Label363
        {
            get { return _Label363; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_Label363 != null)
                    _Label363.Click -= Label363_Click;
                _Label363 = value;
                if (_Label363 != null)
                    _Label363.Click += Label363_Click;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprMAT
        {
            get { return _sprMAT; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if ((object)_sprMAT != null)
                    _sprMAT.Change -= sprMAT_Change;
                _sprMAT = value;
                if ((object)_sprMAT != null)
                    _sprMAT.Change += sprMAT_Change;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get { return _lblDITLogin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_lblDITLogin != null)
                    _lblDITLogin.Click -= lblDITLogin_Click;
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                    _lblDITLogin.Click += lblDITLogin_Click;
            }
        }

        internal virtual System.Windows.Forms.Label Label364
        {
            get { return _Label364; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label364 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get { return _sprAuditReport; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if ((object)_sprAuditReport != null)
                    _sprAuditReport.Advance -= sprAuditReport_Advance;
                _sprAuditReport = value;
                if ((object)_sprAuditReport != null)
                    _sprAuditReport.Advance += sprAuditReport_Advance;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get { return _sprAuditReport_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprAuditReport_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label177
        {
            get { return _Label177; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label177 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchICDS
        {
            get { return _sprSchICDS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if ((object)_sprSchICDS != null)
                {
                    _sprSchICDS.Change -= sprSchICDS_Change;
                    ((System.Windows.Forms.Control)_sprSchICDS).Leave -= sprSchICDS_Leave;
                    ((System.Windows.Forms.Control)_sprSchICDS).Enter -= sprSchICDS_Enter;
                    ((System.Windows.Forms.Control)_sprSchICDS).MouseDown -= sprSchICDS_MouseDown;
                }
                _sprSchICDS = value;
                if ((object)_sprSchICDS != null)
                {
                    _sprSchICDS.Change += sprSchICDS_Change;
                    ((System.Windows.Forms.Control)_sprSchICDS).Leave += sprSchICDS_Leave;
                    ((System.Windows.Forms.Control)_sprSchICDS).Enter += sprSchICDS_Enter;
                    ((System.Windows.Forms.Control)_sprSchICDS).MouseDown += sprSchICDS_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
        {
            get { return _sprSchICDS_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchICDS_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label365
        {
            get { return _Label365; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label365 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
        {
            get { return _txtSchPTIIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchPTIIncome = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSchPTITDS
        {
            get { return _txtSchPTITDS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchPTITDS = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get { return _sprPTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if ((object)_sprPTI != null)
                {
                    _sprPTI.Advance -= sprPTI_Advance;
                    _sprPTI.Change -= sprPTI_Change;
                    ((System.Windows.Forms.Control)_sprPTI).MouseDown -= sprPTI_MouseDown;
                }
                _sprPTI = value;
                if ((object)_sprPTI != null)
                {
                    _sprPTI.Advance += sprPTI_Advance;
                    _sprPTI.Change += sprPTI_Change;
                    ((System.Windows.Forms.Control)_sprPTI).MouseDown += sprPTI_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
        {
            get { return _sprPTI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPTI_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label366
        {
            get { return _Label366; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label366 = value; }
        }

        internal virtual System.Windows.Forms.Label Label287
        {
            get { return _Label287; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label287 = value; }
        }

        internal virtual System.Windows.Forms.Label Label286
        {
            get { return _Label286; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label286 = value; }
        }

        internal virtual System.Windows.Forms.Label Label155
        {
            get { return _Label155; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label155 = value; }
        }

        internal virtual System.Windows.Forms.Label Label289
        {
            get { return _Label289; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label289 = value; }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get { return _Label285; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label285 = value; }
        }

        internal virtual System.Windows.Forms.Label Label282
        {
            get { return _Label282; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label282 = value; }
        }

        internal virtual System.Windows.Forms.Label Label281
        {
            get { return _Label281; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label281 = value; }
        }

        internal virtual System.Windows.Forms.Label Label280
        {
            get { return _Label280; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label280 = value; }
        }

        internal virtual System.Windows.Forms.Label Label283
        {
            get { return _Label283; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label283 = value; }
        }

        internal virtual System.Windows.Forms.Label Label284
        {
            get { return _Label284; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label284 = value; }
        }

        internal virtual System.Windows.Forms.Label Label362
        {
            get { return _Label362; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label362 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox txtTaxReliefAY
        {
            get { return _txtTaxReliefAY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTaxReliefAY = value; }
        }

        internal virtual System.Windows.Forms.Label Label369
        {
            get { return _Label369; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label369 = value; }
        }

        internal virtual System.Windows.Forms.Label Label368
        {
            get { return _Label368; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label368 = value; }
        }

        internal virtual System.Windows.Forms.Label Label367
        {
            get { return _Label367; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label367 = value; }
        }

        internal virtual System.Windows.Forms.Label Label370
        {
            get { return _Label370; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label370 = value; }
        }

        internal virtual System.Windows.Forms.Label Label371
        {
            get { return _Label371; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label371 = value; }
        }

        internal virtual System.Windows.Forms.Label Label372
        {
            get { return _Label372; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label372 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboUnderLiquidation
        {
            get { return _cboUnderLiquidation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboUnderLiquidation = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboIsIfsc
        {
            get { return _cboIsIfsc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboIsIfsc = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboRegistratedLaw
        {
            get { return _cboRegistratedLaw; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboRegistratedLaw = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cbo90A1
        {
            get { return _cbo90A1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo90A1 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboTurnOver
        {
            get { return _cboTurnOver; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboTurnOver = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cbo115BA
        {
            get { return _cbo115BA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cbo115BA != null)
                {
                    _cbo115BA.TextChanged -= cbo115BA_TextChanged;
                    _cbo115BA.SelectedIndexChanged -= cbo115BA_SelectedIndexChanged;
                }
                _cbo115BA = value;
                if (_cbo115BA != null)
                {
                    _cbo115BA.TextChanged += cbo115BA_TextChanged;
                    _cbo115BA.SelectedIndexChanged += cbo115BA_SelectedIndexChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOL
        {
            get { return _sprOL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if ((object)_sprOL != null)
                {
                    _sprOL.ButtonClicked -= sprOL_ButtonClicked;
                    _sprOL.Change -= sprOL_Change;
                }
                _sprOL = value;
                if ((object)_sprOL != null)
                {
                    _sprOL.ButtonClicked += sprOL_ButtonClicked;
                    _sprOL.Change += sprOL_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOL_Sheet1
        {
            get { return _sprOL_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOL_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label374
        {
            get { return _Label374; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label374 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSur25
        {
            get { return _txtSur25; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSur25 != null)
                    _txtSur25.TextChanged -= txtSurcharge_TextChanged;
                _txtSur25 = value;
                if (_txtSur25 != null)
                    _txtSur25.TextChanged += txtSurcharge_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label376
        {
            get { return _Label376; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label376 = value; }
        }
    }
}

#pragma warning restore 1591
