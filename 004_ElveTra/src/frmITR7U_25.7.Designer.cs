using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cmdDetailsOfCoOwner")]
        private Button _cmdDetailsOfCoOwner;

        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler cmdDetailsOfCoOwner_ClickEventHandler = new EventHandler(this.cmdDetailsOfCoOwner_Click);
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click -= cmdDetailsOfCoOwner_ClickEventHandler;
                }

                _cmdDetailsOfCoOwner = value;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click += cmdDetailsOfCoOwner_ClickEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation")]
        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler sprValidation_CellClickEventHandler = new FarPoint.Win.Spread.CellClickEventHandler(this.sprValidation_CellClick);
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= sprValidation_CellClickEventHandler;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += sprValidation_CellClickEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotInvestment_11_5")]
        private TextBox _txtTotInvestment_11_5;

        internal virtual TextBox txtTotInvestment_11_5
        {
            get
            {
                return _txtTotInvestment_11_5;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotInvestment_11_5 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotClosingBlc")]
        private TextBox _txtTotClosingBlc;

        internal virtual TextBox txtTotClosingBlc
        {
            get
            {
                return _txtTotClosingBlc;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtTotClosingBlc_TextChangedEventHandler = new EventHandler(this.txtTotClosingBlc_TextChanged);
                if (_txtTotClosingBlc != null)
                {
                    _txtTotClosingBlc.TextChanged -= txtTotClosingBlc_TextChangedEventHandler;
                }

                _txtTotClosingBlc = value;
                if (_txtTotClosingBlc != null)
                {
                    _txtTotClosingBlc.TextChanged += txtTotClosingBlc_TextChangedEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("ToolTip1")]
        private ToolTip _ToolTip1;

        internal virtual ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("picValidateJson")]
        private PictureBox _picValidateJson;

        internal virtual PictureBox picValidateJson
        {
            get
            {
                return _picValidateJson;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler picValidateJson_ClickEventHandler = new EventHandler(this.picValidateJson_Click);
                EventHandler picValidateXML_MouseEnterEventHandler = new EventHandler(this.picValidateXML_MouseEnter);
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= picValidateJson_ClickEventHandler;
                    _picValidateJson.MouseEnter -= picValidateXML_MouseEnterEventHandler;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += picValidateJson_ClickEventHandler;
                    _picValidateJson.MouseEnter += picValidateXML_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("lblFillFrom")]
        private Label _lblFillFrom;

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicPrint")]
        private PictureBox _PicPrint;

        internal virtual PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicPrint_MouseEnterEventHandler = new EventHandler(this.PicPrint_MouseEnter);
                EventHandler PicPrint_ClickEventHandler = new EventHandler(this.PicPrint_Click);
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter -= PicPrint_MouseEnterEventHandler;
                    _PicPrint.Click -= PicPrint_ClickEventHandler;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter += PicPrint_MouseEnterEventHandler;
                    _PicPrint.Click += PicPrint_ClickEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicFillFrmComputation")]
        private PictureBox _PicFillFrmComputation;

        internal virtual PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicFillFrmComputation_ClickEventHandler = new EventHandler(this.PicFillFrmComputation_Click);
                EventHandler PicFillFrmComputation_MouseEnterEventHandler = new EventHandler(this.PicFillFrmComputation_MouseEnter);
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= PicFillFrmComputation_ClickEventHandler;
                    _PicFillFrmComputation.MouseEnter -= PicFillFrmComputation_MouseEnterEventHandler;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += PicFillFrmComputation_ClickEventHandler;
                    _PicFillFrmComputation.MouseEnter += PicFillFrmComputation_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicValidateData")]
        private PictureBox _PicValidateData;

        internal virtual PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicValidateData_ClickEventHandler = new EventHandler(this.PicValidateData_Click);
                EventHandler PicValidateData_MouseEnterEventHandler = new EventHandler(this.PicValidateData_MouseEnter);
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= PicValidateData_ClickEventHandler;
                    _PicValidateData.MouseEnter -= PicValidateData_MouseEnterEventHandler;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += PicValidateData_ClickEventHandler;
                    _PicValidateData.MouseEnter += PicValidateData_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicUploadReturn")]
        private PictureBox _PicUploadReturn;

        internal virtual PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicUploadReturn_ClickEventHandler = new EventHandler(this.PicUploadReturn_Click);
                EventHandler PicUploadReturn_MouseEnterEventHandler = new EventHandler(this.PicUploadReturn_MouseEnter);
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= PicUploadReturn_ClickEventHandler;
                    _PicUploadReturn.MouseEnter -= PicUploadReturn_MouseEnterEventHandler;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += PicUploadReturn_ClickEventHandler;
                    _PicUploadReturn.MouseEnter += PicUploadReturn_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicImportJson")]
        private PictureBox _PicImportJson;

        internal virtual PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicImportJson_ClickEventHandler = new EventHandler(this.PicImportJson_Click);
                EventHandler PicImportXML_MouseEnterEventHandler = new EventHandler(this.PicImportXML_MouseEnter);
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= PicImportJson_ClickEventHandler;
                    _PicImportJson.MouseEnter -= PicImportXML_MouseEnterEventHandler;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += PicImportJson_ClickEventHandler;
                    _PicImportJson.MouseEnter += PicImportXML_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicGenerateJson")]
        private PictureBox _PicGenerateJson;

        internal virtual PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicGenerateJson_ClickEventHandler = new EventHandler(this.PicGenerateJson_Click);
                EventHandler PicGenerateXML_MouseEnterEventHandler = new EventHandler(this.PicGenerateXML_MouseEnter);
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= PicGenerateJson_ClickEventHandler;
                    _PicGenerateJson.MouseEnter -= PicGenerateXML_MouseEnterEventHandler;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += PicGenerateJson_ClickEventHandler;
                    _PicGenerateJson.MouseEnter += PicGenerateXML_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicPreview")]
        private PictureBox _PicPreview;

        internal virtual PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicPreview_ClickEventHandler = new EventHandler(this.PicPreview_Click);
                EventHandler PicPreview_MouseEnterEventHandler = new EventHandler(this.PicPreview_MouseEnter);
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= PicPreview_ClickEventHandler;
                    _PicPreview.MouseEnter -= PicPreview_MouseEnterEventHandler;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += PicPreview_ClickEventHandler;
                    _PicPreview.MouseEnter += PicPreview_MouseEnterEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("PicNonEReturnAckno")]
        private PictureBox _PicNonEReturnAckno;

        internal virtual PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler PicNonEReturnAckno_MouseHoverEventHandler = new EventHandler(this.PicNonEReturnAckno_MouseHover);
                EventHandler PicNonEReturnAckno_MouseEnterEventHandler = new EventHandler(this.PicNonEReturnAckno_MouseEnter);
                EventHandler picNonEReturnAckno_ClickEventHandler = new EventHandler(this.PicNonEReturnAckno_Click);
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseHover -= PicNonEReturnAckno_MouseHoverEventHandler;
                    _PicNonEReturnAckno.MouseEnter -= PicNonEReturnAckno_MouseEnterEventHandler;
                    _PicNonEReturnAckno.Click -= picNonEReturnAckno_ClickEventHandler;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseHover += PicNonEReturnAckno_MouseHoverEventHandler;
                    _PicNonEReturnAckno.MouseEnter += PicNonEReturnAckno_MouseEnterEventHandler;
                    _PicNonEReturnAckno.Click += picNonEReturnAckno_ClickEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA")]
        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler sprSchBA_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchBA_Advance);
                MouseEventHandler sprSchBA_MouseDownEventHandler = new MouseEventHandler(this.sprSchBA_MouseDown);
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= sprSchBA_AdvanceEventHandler;
                    _sprSchBA.MouseDown -= sprSchBA_MouseDownEventHandler;
                }

                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += sprSchBA_AdvanceEventHandler;
                    _sprSchBA.MouseDown += sprSchBA_MouseDownEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label634")]
        private Label _Label634;

        internal virtual Label Label634
        {
            get
            {
                return _Label634;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label634 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label646")]
        private Label _Label646;

        internal virtual Label Label646
        {
            get
            {
                return _Label646;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label646 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label647")]
        private Label _Label647;

        internal virtual Label Label647
        {
            get
            {
                return _Label647;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label647 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboYNOutsideIndia")]
        private ComboBox _cboYNOutsideIndia;

        internal virtual ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label648")]
        private Label _Label648;

        internal virtual Label Label648
        {
            get
            {
                return _Label648;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label648 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty")]
        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler sprHouseProperty_MouseDownEventHandler = new MouseEventHandler(this.sprHouseProperty_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler sprHouseProperty_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprHouseProperty_Change);
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.MouseDown -= sprHouseProperty_MouseDownEventHandler;
                    _sprHouseProperty.Change -= sprHouseProperty_ChangeEventHandler;
                }

                _sprHouseProperty = value;
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.MouseDown += sprHouseProperty_MouseDownEventHandler;
                    _sprHouseProperty.Change += sprHouseProperty_ChangeEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grbTenant")]
        private GroupBox _grbTenant;

        internal virtual GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails")]
        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler sprTenantDetails_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTenantDetails_Advance);
                MouseEventHandler sprTenantDetails_MouseDownEventHandler = new MouseEventHandler(this.sprTenantDetails_MouseDown);
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance -= sprTenantDetails_AdvanceEventHandler;
                    _sprTenantDetails.MouseDown -= sprTenantDetails_MouseDownEventHandler;
                }

                _sprTenantDetails = value;
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance += sprTenantDetails_AdvanceEventHandler;
                    _sprTenantDetails.MouseDown += sprTenantDetails_MouseDownEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grpITR2CoOwnProperty")]
        private GroupBox _grpITR2CoOwnProperty;

        internal virtual GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp")]
        private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler sprITR2CoOwnerProp_MouseDownEventHandler = new MouseEventHandler(this.sprITR2CoOwnerProp_MouseDown);
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.MouseDown -= sprITR2CoOwnerProp_MouseDownEventHandler;
                }

                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.MouseDown += sprITR2CoOwnerProp_MouseDownEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnTenantDetails")]
        private Button _btnTenantDetails;

        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler btnTenantDetails_ClickEventHandler = new EventHandler(this.btnTenantDetails_Click);
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click -= btnTenantDetails_ClickEventHandler;
                }

                _btnTenantDetails = value;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click += btnTenantDetails_ClickEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15")]
        private FarPoint.Win.Spread.FpSpread _sprSchAMTC15;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC15
        {
            get
            {
                return _sprSchAMTC15;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC15 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchAMTC15_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC15_Sheet1
        {
            get
            {
                return _sprSchAMTC15_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC15_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler sprITR2SchdFSI_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchdFSI_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler sprITR2SchdFSI_ComboCloseUp1EventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchdFSI_ComboCloseUp1);
                KeyEventHandler sprITR2SchdFSI_KeyDownEventHandler = new KeyEventHandler(this.sprITR2SchdFSI_KeyDown);
                KeyEventHandler sprITR2SchdFSI_KeyUpEventHandler = new KeyEventHandler(this.sprITR2SchdFSI_KeyUp);
                MouseEventHandler sprITR2SchdFSI_MouseDownEventHandler = new MouseEventHandler(this.sprITR2SchdFSI_MouseDown);
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance -= sprITR2SchdFSI_AdvanceEventHandler;
                    _sprITR2SchdFSI.ComboCloseUp -= sprITR2SchdFSI_ComboCloseUp1EventHandler;
                    _sprITR2SchdFSI.KeyDown -= sprITR2SchdFSI_KeyDownEventHandler;
                    _sprITR2SchdFSI.KeyUp -= sprITR2SchdFSI_KeyUpEventHandler;
                    _sprITR2SchdFSI.MouseDown -= sprITR2SchdFSI_MouseDownEventHandler;
                }

                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance += sprITR2SchdFSI_AdvanceEventHandler;
                    _sprITR2SchdFSI.ComboCloseUp += sprITR2SchdFSI_ComboCloseUp1EventHandler;
                    _sprITR2SchdFSI.KeyDown += sprITR2SchdFSI_KeyDownEventHandler;
                    _sprITR2SchdFSI.KeyUp += sprITR2SchdFSI_KeyUpEventHandler;
                    _sprITR2SchdFSI.MouseDown += sprITR2SchdFSI_MouseDownEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler sprITR2SchdTR_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchdTR_Advance);
                FarPoint.Win.Spread.ChangeEventHandler sprITR2SchdTR_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprITR2SchdTR_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler sprITR2SchdTR_ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchdTR_ComboCloseUp);
                KeyEventHandler sprITR2SchdTR_KeyDownEventHandler = new KeyEventHandler(this.sprITR2SchdTR_KeyDown);
                KeyEventHandler sprITR2SchdTR_KeyUpEventHandler = new KeyEventHandler(this.sprITR2SchdTR_KeyUp);
                MouseEventHandler sprITR2SchdTR_MouseDownEventHandler = new MouseEventHandler(this.sprITR2SchdTR_MouseDown);
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance -= sprITR2SchdTR_AdvanceEventHandler;
                    _sprITR2SchdTR.Change -= sprITR2SchdTR_ChangeEventHandler;
                    _sprITR2SchdTR.ComboCloseUp -= sprITR2SchdTR_ComboCloseUpEventHandler;
                    _sprITR2SchdTR.KeyDown -= sprITR2SchdTR_KeyDownEventHandler;
                    _sprITR2SchdTR.KeyUp -= sprITR2SchdTR_KeyUpEventHandler;
                    _sprITR2SchdTR.MouseDown -= sprITR2SchdTR_MouseDownEventHandler;
                }

                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance += sprITR2SchdTR_AdvanceEventHandler;
                    _sprITR2SchdTR.Change += sprITR2SchdTR_ChangeEventHandler;
                    _sprITR2SchdTR.ComboCloseUp += sprITR2SchdTR_ComboCloseUpEventHandler;
                    _sprITR2SchdTR.KeyDown += sprITR2SchdTR_KeyDownEventHandler;
                    _sprITR2SchdTR.KeyUp += sprITR2SchdTR_KeyUpEventHandler;
                    _sprITR2SchdTR.MouseDown += sprITR2SchdTR_MouseDownEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler sprITR2SchFAG_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAG_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler sprITR2SchFAG_ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAG_ComboCloseUp);
                KeyEventHandler sprITR2SchFAG_KeyDownEventHandler = new KeyEventHandler(this.sprITR2SchFAG_KeyDown);
                KeyEventHandler sprITR2SchFAG_KeyUpEventHandler = new KeyEventHandler(this.sprITR2SchFAG_KeyUp);
                MouseEventHandler sprITR2SchFAG_MouseDownEventHandler = new MouseEventHandler(this.sprITR2SchFAG_MouseDown);
                EventHandler sprSchITR2FAG_EnterEventHandler = new EventHandler(this.sprSchITR2FAG_Enter);
                EventHandler sprSchITR2FAG_LeaveEventHandler = new EventHandler(this.sprSchITR2FAG_Leave);
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance -= sprITR2SchFAG_AdvanceEventHandler;
                    _sprITR2SchFAG.ComboCloseUp -= sprITR2SchFAG_ComboCloseUpEventHandler;
                    _sprITR2SchFAG.KeyDown -= sprITR2SchFAG_KeyDownEventHandler;
                    _sprITR2SchFAG.KeyUp -= sprITR2SchFAG_KeyUpEventHandler;
                    _sprITR2SchFAG.MouseDown -= sprITR2SchFAG_MouseDownEventHandler;
                    _sprITR2SchFAG.Enter -= sprSchITR2FAG_EnterEventHandler;
                    _sprITR2SchFAG.Leave -= sprSchITR2FAG_LeaveEventHandler;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance += sprITR2SchFAG_AdvanceEventHandler;
                    _sprITR2SchFAG.ComboCloseUp += sprITR2SchFAG_ComboCloseUpEventHandler;
                    _sprITR2SchFAG.KeyDown += sprITR2SchFAG_KeyDownEventHandler;
                    _sprITR2SchFAG.KeyUp += sprITR2SchFAG_KeyUpEventHandler;
                    _sprITR2SchFAG.MouseDown += sprITR2SchFAG_MouseDownEventHandler;
                    _sprITR2SchFAG.Enter += sprSchITR2FAG_EnterEventHandler;
                    _sprITR2SchFAG.Leave += sprSchITR2FAG_LeaveEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
        {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label624")]
        private Label _Label624;

        internal virtual Label Label624
        {
            get
            {
                return _Label624;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label624 = value;
            }
        }
    }
}
