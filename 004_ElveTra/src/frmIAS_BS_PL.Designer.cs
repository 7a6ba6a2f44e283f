using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmIAS_BS_PL : Form
    {
        internal virtual Panel Panel1
        {
            get
            {
                return _Panel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        internal virtual Button btnSaveBS
        {
            get
            {
                return _btnSaveBS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSaveBS_Click;
                Button btnSaveBS = _btnSaveBS;
                if (btnSaveBS != null)
                {
                    btnSaveBS.Click -= value2;
                }
                _btnSaveBS = value;
                btnSaveBS = _btnSaveBS;
                if (btnSaveBS != null)
                {
                    btnSaveBS.Click += value2;
                }
            }
        }

        internal virtual Button btnDeleteBS
        {
            get
            {
                return _btnDeleteBS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnDeleteBS_Click;
                Button btnDeleteBS = _btnDeleteBS;
                if (btnDeleteBS != null)
                {
                    btnDeleteBS.Click -= value2;
                }
                _btnDeleteBS = value;
                btnDeleteBS = _btnDeleteBS;
                if (btnDeleteBS != null)
                {
                    btnDeleteBS.Click += value2;
                }
            }
        }

        internal virtual Panel pnlBS
        {
            get
            {
                return _pnlBS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlBS = value;
            }
        }

        internal virtual Panel pnlPL
        {
            get
            {
                return _pnlPL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlPL = value;
            }
        }

        internal virtual Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSavePL_Click;
                Button btnSavePL = _btnSavePL;
                if (btnSavePL != null)
                {
                    btnSavePL.Click -= value2;
                }
                _btnSavePL = value;
                btnSavePL = _btnSavePL;
                if (btnSavePL != null)
                {
                    btnSavePL.Click += value2;
                }
            }
        }

        internal virtual Button btnDeletePL
        {
            get
            {
                return _btnDeletePL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnDeletePL_Click;
                Button btnDeletePL = _btnDeletePL;
                if (btnDeletePL != null)
                {
                    btnDeletePL.Click -= value2;
                }
                _btnDeletePL = value;
                btnDeletePL = _btnDeletePL;
                if (btnDeletePL != null)
                {
                    btnDeletePL.Click += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPLComp
        {
            get
            {
                return _sprPLComp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprPLComp_ButtonClicked;
                if (_sprPLComp != null)
                {
                    _sprPLComp.ButtonClicked -= value2;
                }
                _sprPLComp = value;
                if (_sprPLComp != null)
                {
                    _sprPLComp.ButtonClicked += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPLComp_Sheet1
        {
            get
            {
                return _sprPLComp_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPLComp_Sheet1 = value;
            }
        }

        internal virtual TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabControl1 = value;
            }
        }

        internal virtual TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        internal virtual TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual GroupBox grbBSDetail
        {
            get
            {
                return _grbBSDetail;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbBSDetail = value;
            }
        }

        internal virtual Button btnSave
        {
            get
            {
                return _btnSave;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSave_Click;
                Button btnSave = _btnSave;
                if (btnSave != null)
                {
                    btnSave.Click -= value2;
                }
                _btnSave = value;
                btnSave = _btnSave;
                if (btnSave != null)
                {
                    btnSave.Click += value2;
                }
            }
        }

        internal virtual TextBox txtBSTotal
        {
            get
            {
                return _txtBSTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBSTotal = value;
            }
        }

        internal virtual Button btnClose
        {
            get
            {
                return _btnClose;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnClose_Click;
                Button btnClose = _btnClose;
                if (btnClose != null)
                {
                    btnClose.Click -= value2;
                }
                _btnClose = value;
                btnClose = _btnClose;
                if (btnClose != null)
                {
                    btnClose.Click += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBSDetails
        {
            get
            {
                return _sprBSDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprBSDetails_Change;
                if (_sprBSDetails != null)
                {
                    _sprBSDetails.Change -= value2;
                }
                _sprBSDetails = value;
                if (_sprBSDetails != null)
                {
                    _sprBSDetails.Change += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBSDetails_Sheet1
        {
            get
            {
                return _sprBSDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSDetails_Sheet1 = value;
            }
        }

        internal virtual Label lblHD
        {
            get
            {
                return _lblHD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblHD = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            get
            {
                return _sprBSAsset;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprBSAsset_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprBSAsset_Change;
                if (_sprBSAsset != null)
                {
                    _sprBSAsset.ButtonClicked -= value2;
                    _sprBSAsset.Change -= value3;
                }
                _sprBSAsset = value;
                if (_sprBSAsset != null)
                {
                    _sprBSAsset.ButtonClicked += value2;
                    _sprBSAsset.Change += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            get
            {
                return _sprBSAsset_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSAsset_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            get
            {
                return _sprBSLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprBSLiability_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprBSLiability_ButtonClicked;
                if (_sprBSLiability != null)
                {
                    _sprBSLiability.Change -= value2;
                    _sprBSLiability.ButtonClicked -= value3;
                }
                _sprBSLiability = value;
                if (_sprBSLiability != null)
                {
                    _sprBSLiability.Change += value2;
                    _sprBSLiability.ButtonClicked += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            get
            {
                return _sprBSLiability_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSLiability_Sheet1 = value;
            }
        }

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual TextBox txtTotalAssets
        {
            get
            {
                return _txtTotalAssets;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAssets = value;
            }
        }
    }
}
