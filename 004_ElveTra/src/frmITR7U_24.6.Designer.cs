namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = cmdDetailsOfCoOwner_Click;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click -= obj;
                }

                _cmdDetailsOfCoOwner = value;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click += obj;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler obj = sprValidation_CellClick;
                if (_sprValidation is not null)
                {
                    _sprValidation.CellClick -= obj;
                }

                _sprValidation = value;
                if (_sprValidation is not null)
                {
                    _sprValidation.CellClick += obj;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotInvestment_11_5;

        internal virtual System.Windows.Forms.TextBox txtTotInvestment_11_5
        {
            get
            {
                return _txtTotInvestment_11_5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotInvestment_11_5 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotClosingBlc;

        internal virtual System.Windows.Forms.TextBox txtTotClosingBlc
        {
            get
            {
                return _txtTotClosingBlc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTotClosingBlc_TextChanged;
                if (_txtTotClosingBlc != null)
                {
                    _txtTotClosingBlc.TextChanged -= obj;
                }

                _txtTotClosingBlc = value;
                if (_txtTotClosingBlc != null)
                {
                    _txtTotClosingBlc.TextChanged += obj;
                }
            }
        }

        private System.Windows.Forms.ToolTip _ToolTip1;

        internal virtual System.Windows.Forms.ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        private System.Windows.Forms.PictureBox _picValidateJson;

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            get
            {
                return _picValidateJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = picValidateJson_Click;
                System.EventHandler obj1 = picValidateXML_MouseEnter;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= obj;
                    _picValidateJson.MouseEnter -= obj1;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += obj;
                    _picValidateJson.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.Label _lblFillFrom;

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        private System.Windows.Forms.PictureBox _PicPrint;

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicPrint_MouseEnter;
                System.EventHandler obj1 = PicPrint_Click;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter -= obj;
                    _PicPrint.Click -= obj1;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter += obj;
                    _PicPrint.Click += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicFillFrmComputation_Click;
                System.EventHandler obj1 = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= obj;
                    _PicFillFrmComputation.MouseEnter -= obj1;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += obj;
                    _PicFillFrmComputation.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicValidateData;

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicValidateData_Click;
                System.EventHandler obj1 = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= obj;
                    _PicValidateData.MouseEnter -= obj1;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += obj;
                    _PicValidateData.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicUploadReturn_Click;
                System.EventHandler obj1 = PicUploadReturn_MouseEnter;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= obj;
                    _PicUploadReturn.MouseEnter -= obj1;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += obj;
                    _PicUploadReturn.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicImportJson;

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicImportJson_Click;
                System.EventHandler obj1 = PicImportXML_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= obj;
                    _PicImportJson.MouseEnter -= obj1;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += obj;
                    _PicImportJson.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicGenerateJson;

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicGenerateJson_Click;
                System.EventHandler obj1 = PicGenerateXML_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= obj;
                    _PicGenerateJson.MouseEnter -= obj1;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += obj;
                    _PicGenerateJson.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicPreview;

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicPreview_Click;
                System.EventHandler obj1 = PicPreview_MouseEnter;
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= obj;
                    _PicPreview.MouseEnter -= obj1;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += obj;
                    _PicPreview.MouseEnter += obj1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicNonEReturnAckno_MouseHover;
                System.EventHandler obj1 = PicNonEReturnAckno_MouseEnter;
                System.EventHandler obj2 = PicNonEReturnAckno_Click;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseHover -= obj;
                    _PicNonEReturnAckno.MouseEnter -= obj1;
                    _PicNonEReturnAckno.Click -= obj2;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseHover += obj;
                    _PicNonEReturnAckno.MouseEnter += obj1;
                    _PicNonEReturnAckno.Click += obj2;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprSchBA_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = sprSchBA_MouseDown;
                if (_sprSchBA is not null)
                {
                    _sprSchBA.Advance -= obj;
                    ((System.Windows.Forms.Control)_sprSchBA).MouseDown -= obj1;
                }

                _sprSchBA = value;
                if (_sprSchBA is not null)
                {
                    _sprSchBA.Advance += obj;
                    ((System.Windows.Forms.Control)_sprSchBA).MouseDown += obj1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label634;

        internal virtual System.Windows.Forms.Label Label634
        {
            get
            {
                return _Label634;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label634 = value;
            }
        }

        private System.Windows.Forms.Label _Label646;

        internal virtual System.Windows.Forms.Label Label646
        {
            get
            {
                return _Label646;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label646 = value;
            }
        }

        private System.Windows.Forms.Label _Label647;

        internal virtual System.Windows.Forms.Label Label647
        {
            get
            {
                return _Label647;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label647 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboYNOutsideIndia;

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        private System.Windows.Forms.Label _Label648;

        internal virtual System.Windows.Forms.Label Label648
        {
            get
            {
                return _Label648;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label648 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprHouseProperty_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprHouseProperty_Change;
                if (_sprHouseProperty is not null)
                {
                    ((System.Windows.Forms.Control)_sprHouseProperty).MouseDown -= obj;
                    _sprHouseProperty.Change -= obj1;
                }

                _sprHouseProperty = value;
                if (_sprHouseProperty is not null)
                {
                    ((System.Windows.Forms.Control)_sprHouseProperty).MouseDown += obj;
                    _sprHouseProperty.Change += obj1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grbTenant;

        internal virtual System.Windows.Forms.GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTenantDetails_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = sprTenantDetails_MouseDown;
                if (_sprTenantDetails is not null)
                {
                    _sprTenantDetails.Advance -= obj;
                    ((System.Windows.Forms.Control)_sprTenantDetails).MouseDown -= obj1;
                }

                _sprTenantDetails = value;
                if (_sprTenantDetails is not null)
                {
                    _sprTenantDetails.Advance += obj;
                    ((System.Windows.Forms.Control)_sprTenantDetails).MouseDown += obj1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

        internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprITR2CoOwnerProp_MouseDown;
                if (_sprITR2CoOwnerProp is not null)
                {
                    ((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown -= obj;
                }

                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp is not null)
                {
                    ((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown += obj;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Button _btnTenantDetails;

        internal virtual System.Windows.Forms.Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = btnTenantDetails_Click;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click -= obj;
                }

                _btnTenantDetails = value;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click += obj;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC15;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC15
        {
            get
            {
                return _sprSchAMTC15;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC15 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchAMTC15_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC15_Sheet1
        {
            get
            {
                return _sprSchAMTC15_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC15_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchdFSI_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprITR2SchdFSI_ComboCloseUp1;
                System.Windows.Forms.KeyEventHandler obj2 = sprITR2SchdFSI_KeyDown;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchdFSI_KeyUp;
                System.Windows.Forms.MouseEventHandler obj4 = sprITR2SchdFSI_MouseDown;
                if (_sprITR2SchdFSI is not null)
                {
                    _sprITR2SchdFSI.Advance -= obj;
                    _sprITR2SchdFSI.ComboCloseUp -= obj1;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown -= obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp -= obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown -= obj4;
                }

                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI is not null)
                {
                    _sprITR2SchdFSI.Advance += obj;
                    _sprITR2SchdFSI.ComboCloseUp += obj1;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown += obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp += obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown += obj4;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchdTR_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprITR2SchdTR_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprITR2SchdTR_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchdTR_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchdTR_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchdTR_MouseDown;
                if (_sprITR2SchdTR is not null)
                {
                    _sprITR2SchdTR.Advance -= obj;
                    _sprITR2SchdTR.Change -= obj1;
                    _sprITR2SchdTR.ComboCloseUp -= obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyDown -= obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyUp -= obj4;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown -= obj5;
                }

                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR is not null)
                {
                    _sprITR2SchdTR.Advance += obj;
                    _sprITR2SchdTR.Change += obj1;
                    _sprITR2SchdTR.ComboCloseUp += obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyDown += obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyUp += obj4;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown += obj5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAG_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprITR2SchFAG_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj2 = sprITR2SchFAG_KeyDown;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAG_KeyUp;
                System.Windows.Forms.MouseEventHandler obj4 = sprITR2SchFAG_MouseDown;
                System.EventHandler obj5 = sprSchITR2FAG_Enter;
                System.EventHandler obj6 = sprSchITR2FAG_Leave;
                if (_sprITR2SchFAG is not null)
                {
                    _sprITR2SchFAG.Advance -= obj;
                    _sprITR2SchFAG.ComboCloseUp -= obj1;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown -= obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp -= obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown -= obj4;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).Enter -= obj5;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).Leave -= obj6;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG is not null)
                {
                    _sprITR2SchFAG.Advance += obj;
                    _sprITR2SchFAG.ComboCloseUp += obj1;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown += obj2;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp += obj3;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown += obj4;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).Enter += obj5;
                    ((System.Windows.Forms.Control)_sprITR2SchFAG).Leave += obj6;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
        {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label624;

        internal virtual System.Windows.Forms.Label Label624
        {
            get
            {
                return _Label624;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label624 = value;
            }
        }
    }
}
