using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR2_26 : Form
    {
        private TextBox _txTownedPropertyValue;

        internal virtual TextBox txTownedPropertyValue
        {
            get { return _txTownedPropertyValue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txTownedPropertyValue = value; }
        }

        private Label _Label171;

        internal virtual Label Label171
        {
            get { return _Label171; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label171 = value; }
        }

        private TextBox _txtTotalTCS;

        internal virtual TextBox txtTotalTCS
        {
            get { return _txtTotalTCS; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtTotalTCS_TextChanged;
                var textBox = _txtTotalTCS;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtTotalTCS = value;
                textBox = _txtTotalTCS;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private Label _Label172;

        internal virtual Label Label172
        {
            get { return _Label172; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label172 = value; }
        }

        private Label _Label173;

        internal virtual Label Label173
        {
            get { return _Label173; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label173 = value; }
        }

        private Label _Label176;

        internal virtual Label Label176
        {
            get { return _Label176; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label176 = value; }
        }

        private TextBox _txtSITAXTotal;

        internal virtual TextBox txtSITAXTotal
        {
            get { return _txtSITAXTotal; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtSITAXTotal_TextChanged;
                var textBox = _txtSITAXTotal;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtSITAXTotal = value;
                textBox = _txtSITAXTotal;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get { return _sprValidation; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = sprValidation_CellClick;
                var spread = _sprValidation;
                if (spread != null)
                    spread.CellClick -= cellClickHandler;
                _sprValidation = value;
                spread = _sprValidation;
                if (spread != null)
                    spread.CellClick += cellClickHandler;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get { return _sprValidation_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprValidation_Sheet1 = value; }
        }

        private Label _Label199;

        internal virtual Label Label199
        {
            get { return _Label199; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label199 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get { return _sprTDS26QB; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprTDS26QB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprTDS26QB_Change;
                MouseEventHandler mouseDownHandler = sprTDS26QB_MouseDown;
                EventHandler enterHandler = sprTDS26QB_Enter;
                EventHandler leaveHandler = sprTDS26QB_Leave;
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprTDS26QB_EditChange;
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprTDS26QB_ComboCloseUp;
                var spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                    spread.EditChange -= editChangeHandler;
                    spread.ComboCloseUp -= comboCloseUpHandler;
                }

                _sprTDS26QB = value;
                spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                    spread.EditChange += editChangeHandler;
                    spread.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS26QB_Sheet1 = value; }
        }

        private TextBox _txtSellerTDS;

        internal virtual TextBox txtSellerTDS
        {
            get { return _txtSellerTDS; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtTotalTDS16_TextChanged;
                var textBox = _txtSellerTDS;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtSellerTDS = value;
                textBox = _txtSellerTDS;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private Label _Label197;

        internal virtual Label Label197
        {
            get { return _Label197; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label197 = value; }
        }

        private PictureBox _picValidateJson;

        internal virtual PictureBox picValidateJson
        {
            get { return _picValidateJson; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = picValidateXML_Click;
                EventHandler mouseEnterHandler = picValidateXML_MouseEnter;
                var pictureBox = _picValidateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _picValidateJson = value;
                pictureBox = _picValidateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicPrint;

        internal virtual PictureBox PicPrint
        {
            get { return _PicPrint; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicPrint_Click;
                EventHandler mouseEnterHandler = PicPrint_MouseEnter;
                var pictureBox = _PicPrint;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicPrint = value;
                pictureBox = _PicPrint;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicFillFrmComputation;

        internal virtual PictureBox PicFillFrmComputation
        {
            get { return _PicFillFrmComputation; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicFillFrmComputation_Click;
                EventHandler mouseEnterHandler = PicFillFrmComputation_MouseEnter;
                var pictureBox = _PicFillFrmComputation;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicFillFrmComputation = value;
                pictureBox = _PicFillFrmComputation;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicValidateData;

        internal virtual PictureBox PicValidateData
        {
            get { return _PicValidateData; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicValidateData_Click;
                EventHandler mouseEnterHandler = PicValidateData_MouseEnter;
                var pictureBox = _PicValidateData;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicValidateData = value;
                pictureBox = _PicValidateData;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicUploadReturn;

        internal virtual PictureBox PicUploadReturn
        {
            get { return _PicUploadReturn; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicUploadReturn_Click;
                EventHandler mouseEnterHandler = PicUploadReturn_MouseEnter;
                var pictureBox = _PicUploadReturn;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicUploadReturn = value;
                pictureBox = _PicUploadReturn;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicImportJson;

        internal virtual PictureBox PicImportJson
        {
            get { return _PicImportJson; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicImportXML_Click;
                EventHandler mouseEnterHandler = PicImportXML_MouseEnter;
                var pictureBox = _PicImportJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicImportJson = value;
                pictureBox = _PicImportJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicGenerateJson;

        internal virtual PictureBox PicGenerateJson
        {
            get { return _PicGenerateJson; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicGenerateJson_Click;
                EventHandler mouseEnterHandler = PicGenerateXML_MouseEnter;
                var pictureBox = _PicGenerateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicGenerateJson = value;
                pictureBox = _PicGenerateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicPreview;

        internal virtual PictureBox PicPreview
        {
            get { return _PicPreview; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicPreview_Click;
                EventHandler mouseEnterHandler = PicPreview_MouseEnter;
                var pictureBox = _PicPreview;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicPreview = value;
                pictureBox = _PicPreview;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private PictureBox _PicSave;

        internal virtual PictureBox PicSave
        {
            get { return _PicSave; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicSave_Click;
                EventHandler mouseEnterHandler = PicSave_MouseEnter;
                var pictureBox = _PicSave;
                if (pictureBox != null)
                {
                    pictureBox.Click -= clickHandler;
                    pictureBox.MouseEnter -= mouseEnterHandler;
                }

                _PicSave = value;
                pictureBox = _PicSave;
                if (pictureBox != null)
                {
                    pictureBox.Click += clickHandler;
                    pictureBox.MouseEnter += mouseEnterHandler;
                }
            }
        }

        private TextBox _txtIntermediaryCity;

        internal virtual TextBox txtIntermediaryCity
        {
            get { return _txtIntermediaryCity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntermediaryCity = value; }
        }

        private TextBox _txtIntemediaryName;

        internal virtual TextBox txtIntemediaryName
        {
            get { return _txtIntemediaryName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntemediaryName = value; }
        }

        private CheckBox _chkERI;

        internal virtual CheckBox chkERI
        {
            get { return _chkERI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkERI = value; }
        }

        private MaskedTextBox _mskNoticeDate;

        internal virtual MaskedTextBox mskNoticeDate
        {
            get { return _mskNoticeDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskNoticeDate = value; }
        }

        private Label _Label204;

        internal virtual Label Label204
        {
            get { return _Label204; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label204 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get { return _sprCGSetOffLOsses; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGSetOffLOsses_Change;
                var spread = _sprCGSetOffLOsses;
                if (spread != null)
                    spread.Change -= changeHandler;
                _sprCGSetOffLOsses = value;
                spread = _sprCGSetOffLOsses;
                if (spread != null)
                    spread.Change += changeHandler;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGSetOffLOsses_Sheet1 = value; }
        }

        private PictureBox _PicNonEReturnAckno;

        internal virtual PictureBox PicNonEReturnAckno
        {
            get { return _PicNonEReturnAckno; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler mouseEnterHandler = PicNonEReturnAckno_MouseEnter;
                EventHandler clickHandler = PicNonEReturnAckno_Click;
                var pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter -= mouseEnterHandler;
                    pictureBox.Click -= clickHandler;
                }

                _PicNonEReturnAckno = value;
                pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter += mouseEnterHandler;
                    pictureBox.Click += clickHandler;
                }
            }
        }

        private TextBox _txtAadharNo;

        internal virtual TextBox txtAadharNo
        {
            get { return _txtAadharNo; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtAadharNo_TextChanged;
                var textBox = _txtAadharNo;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtAadharNo = value;
                textBox = _txtAadharNo;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private Label _Label207;

        internal virtual Label Label207
        {
            get { return _Label207; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label207 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get { return _sprSchBA; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = sprSchBA_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSchBA_Advance;
                var spread = _sprSchBA;
                if (spread != null)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                }

                _sprSchBA = value;
                spread = _sprSchBA;
                if (spread != null)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get { return _sprSchBA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchBA_Sheet1 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get { return _sprOS2; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprOs2_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = spros2_Change;
                MouseEventHandler mouseDownHandler = sprOS2_MouseDown;
                EventHandler leaveHandler = sprOS2_Leave;
                EventHandler enterHandler = sprOS2_Enter;
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprOS2_Advance;
                var spread = _sprOS2;
                if (spread != null)
                {
                    spread.ComboCloseUp -= comboCloseUpHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Leave -= leaveHandler;
                    spread.Enter -= enterHandler;
                    spread.Advance -= advanceHandler;
                }

                _sprOS2 = value;
                spread = _sprOS2;
                if (spread != null)
                {
                    spread.ComboCloseUp += comboCloseUpHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Leave += leaveHandler;
                    spread.Enter += enterHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get { return _sprOS2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOS2_Sheet1 = value; }
        }

        private Label _Label209;

        internal virtual Label Label209
        {
            get { return _Label209; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label209 = value; }
        }

        private Label _Label234;

        internal virtual Label Label234
        {
            get { return _Label234; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label234 = value; }
        }

        private TextBox _txtDTAA;

        internal virtual TextBox txtDTAA
        {
            get { return _txtDTAA; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler lotteriesHandler = txtWinningFromLotteries_TextChanged;
                EventHandler otherGrossIncomeHandler = txtOtherGrossIncome_TextChanged;
                EventHandler dtaaHandler = txtDTAA_TextChanged;
                var textBox = _txtDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= lotteriesHandler;
                    textBox.TextChanged -= otherGrossIncomeHandler;
                    textBox.TextChanged -= dtaaHandler;
                }

                _txtDTAA = value;
                textBox = _txtDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += lotteriesHandler;
                    textBox.TextChanged += otherGrossIncomeHandler;
                    textBox.TextChanged += dtaaHandler;
                }
            }
        }

        private TextBox _txtNetAgriIncome;

        internal virtual TextBox txtNetAgriIncome
        {
            get { return _txtNetAgriIncome; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtNetAgriIncome_TextChanged;
                var textBox = _txtNetAgriIncome;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtNetAgriIncome = value;
                textBox = _txtNetAgriIncome;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private TextBox _txtUnabsorbedAgriIncome;

        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get { return _txtUnabsorbedAgriIncome; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtNetAgriIncome_TextChanged;
                var textBox = _txtUnabsorbedAgriIncome;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtUnabsorbedAgriIncome = value;
                textBox = _txtUnabsorbedAgriIncome;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private Label _Label210;

        internal virtual Label Label210
        {
            get { return _Label210; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label210 = value; }
        }

        private TextBox _txtExpenditureIncome;

        internal virtual TextBox txtExpenditureIncome
        {
            get { return _txtExpenditureIncome; }
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtNetAgriIncome_TextChanged;
                var textBox = _txtExpenditureIncome;
                if (textBox != null)
                    textBox.TextChanged -= textChangedHandler;
                _txtExpenditureIncome = value;
                textBox = _txtExpenditureIncome;
                if (textBox != null)
                    textBox.TextChanged += textChangedHandler;
            }
        }

        private Label _Label211;

        internal virtual Label Label211
        {
            get { return _Label211; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label211 = value; }
        }

        private Label _Label212;

        internal virtual Label Label212
        {
            get { return _Label212; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label212 = value; }
        }
    }
}
