using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {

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
    }
}
