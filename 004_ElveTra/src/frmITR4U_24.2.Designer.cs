using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_24 : global::System.Windows.Forms.Form
    {
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDSOnSalary")]
        private global::FarPoint.Win.Spread.FpSpread _sprTDSOnSalary;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDSOnSalary_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprTDSOnSalary_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotTaxDeductedFrmSal")]
        private global::System.Windows.Forms.TextBox _txtTotTaxDeductedFrmSal;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDSOnOthThanSal")]
        private global::FarPoint.Win.Spread.FpSpread _sprTDSOnOthThanSal;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDSOnOthThanSal_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprTDSOnOthThanSal_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS")]
        private global::FarPoint.Win.Spread.FpSpread _sprTCS;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmtClaimed")]
        private global::System.Windows.Forms.TextBox _txtTotAmtClaimed;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTCSTotAmtClaimed")]
        private global::System.Windows.Forms.TextBox _txtTCSTotAmtClaimed;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotEligibleDonat80G")]
        private global::System.Windows.Forms.TextBox _txtTotEligibleDonat80G;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationD")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationD;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationC")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationC;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationB")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationB;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationA")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationA;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDonat80G")]
        private global::System.Windows.Forms.TextBox _txtTotalDonat80G;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationD")]
        private global::System.Windows.Forms.TextBox _txtAmtDonationD;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationC")]
        private global::System.Windows.Forms.TextBox _txtAmtDonationC;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationB")]
        private global::System.Windows.Forms.TextBox _txtAmtDonationB;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationA")]
        private global::System.Windows.Forms.TextBox _txtAmtDonationA;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GD")]
        private global::FarPoint.Win.Spread.FpSpread _spr80GD;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GD_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GC")]
        private global::FarPoint.Win.Spread.FpSpread _spr80GC;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GC_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GB")]
        private global::FarPoint.Win.Spread.FpSpread _spr80GB;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GB_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GA")]
        private global::FarPoint.Win.Spread.FpSpread _spr80GA;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GA_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label94")]
        private global::System.Windows.Forms.Label _Label94;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label113")]
        private global::System.Windows.Forms.Label _Label113;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label114")]
        private global::System.Windows.Forms.Label _Label114;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label116")]
        private global::System.Windows.Forms.Label _Label116;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("ToolTip1")]
        private global::System.Windows.Forms.ToolTip _ToolTip1;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboHPType")]
        private global::System.Windows.Forms.ComboBox _cboHPType;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("mskNoticeDate")]
        private global::System.Windows.Forms.MaskedTextBox _mskNoticeDate;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxPayableAfterRebate")]
        private global::System.Windows.Forms.TextBox _txtTaxPayableAfterRebate;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label120")]
        private global::System.Windows.Forms.Label _Label120;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label121")]
        private global::System.Windows.Forms.Label _Label121;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTCSPaid")]
        private global::System.Windows.Forms.TextBox _txtTCSPaid;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label122")]
        private global::System.Windows.Forms.Label _Label122;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("lblFillFrom")]
        private global::System.Windows.Forms.Label _lblFillFrom;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPAN")]
        private global::System.Windows.Forms.MaskedTextBox _txtPAN;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprTDSOnSalary
        {
            get => this._sprTDSOnSalary;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprTDSOnSalary_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(sprTDSOnSalary_Change);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(sprTDSOnSalary_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(sprTDSOnSalary_MouseDown);
                FpSpread sprTDSOnSalary = this._sprTDSOnSalary;
                if (sprTDSOnSalary != null)
                {
                    sprTDSOnSalary.Advance -= value2;
                    sprTDSOnSalary.Change -= value3;
                    sprTDSOnSalary.EditChange -= value4;
                    sprTDSOnSalary.MouseDown -= value5;
                }
                this._sprTDSOnSalary = value;
                sprTDSOnSalary = this._sprTDSOnSalary;
                if (sprTDSOnSalary != null)
                {
                    sprTDSOnSalary.Advance += value2;
                    sprTDSOnSalary.Change += value3;
                    sprTDSOnSalary.EditChange += value4;
                    sprTDSOnSalary.MouseDown += value5;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1
        {
            get => this._sprTDSOnSalary_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._sprTDSOnSalary_Sheet1 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotTaxDeductedFrmSal
        {
            get => this._txtTotTaxDeductedFrmSal;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTotTaxDeductedFrmSal = value;
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal
        {
            get => this._sprTDSOnOthThanSal;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value = new ChangeEventHandler(sprTDSOnOthThanSal_Change);
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprTDSOnOthThanSal_Advance);
                EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(sprTDSOnOthThanSal_EditChange);
                EventHandler value4 = new EventHandler(sprTDSOnOthThanSal_Enter);
                EventHandler value5 = new EventHandler(sprTDSOnOthThanSal_Leave);
                MouseEventHandler value6 = new MouseEventHandler(sprTDSOnOthThanSal_MouseDown);
                FpSpread sprTDSOnOthThanSal = this._sprTDSOnOthThanSal;
                if (sprTDSOnOthThanSal != null)
                {
                    sprTDSOnOthThanSal.Change -= value;
                    sprTDSOnOthThanSal.Advance -= value2;
                    sprTDSOnOthThanSal.EditChange -= value3;
                    sprTDSOnOthThanSal.Enter -= value4;
                    sprTDSOnOthThanSal.Leave -= value5;
                    sprTDSOnOthThanSal.MouseDown -= value6;
                }
                this._sprTDSOnOthThanSal = value;
                sprTDSOnOthThanSal = this._sprTDSOnOthThanSal;
                if (sprTDSOnOthThanSal != null)
                {
                    sprTDSOnOthThanSal.Change += value;
                    sprTDSOnOthThanSal.Advance += value2;
                    sprTDSOnOthThanSal.EditChange += value3;
                    sprTDSOnOthThanSal.Enter += value4;
                    sprTDSOnOthThanSal.Leave += value5;
                    sprTDSOnOthThanSal.MouseDown += value6;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1
        {
            get => this._sprTDSOnOthThanSal_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._sprTDSOnOthThanSal_Sheet1 = value;
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTCS
        {
            get => this._sprTCS;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value = new ChangeEventHandler(sprTCS_Change);
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprTCS_Advance);
                EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(sprTCS_EditChange);
                MouseEventHandler value4 = new MouseEventHandler(sprTCS_MouseDown);
                EventHandler value5 = new EventHandler(sprTCS_Enter);
                EventHandler value6 = new EventHandler(sprTCS_Leave);
                FpSpread sprTCS = this._sprTCS;
                if (sprTCS != null)
                {
                    sprTCS.Change -= value;
                    sprTCS.Advance -= value2;
                    sprTCS.EditChange -= value3;
                    sprTCS.MouseDown -= value4;
                    sprTCS.Enter -= value5;
                    sprTCS.Leave -= value6;
                }
                this._sprTCS = value;
                sprTCS = this._sprTCS;
                if (sprTCS != null)
                {
                    sprTCS.Change += value;
                    sprTCS.Advance += value2;
                    sprTCS.EditChange += value3;
                    sprTCS.MouseDown += value4;
                    sprTCS.Enter += value5;
                    sprTCS.Leave += value6;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get => this._sprTCS_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._sprTCS_Sheet1 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotAmtClaimed
        {
            get => this._txtTotAmtClaimed;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTotAmtClaimed = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtTCSTotAmtClaimed
        {
            get => this._txtTCSTotAmtClaimed;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTCSTotAmtClaimed = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotEligibleDonat80G
        {
            get => this._txtTotEligibleDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTotEligibleDonat80G = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get => this._txtELgAmtDonationD;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtELgAmtDonationA_TextChanged);
                TextBox txtELgAmtDonationD = this._txtELgAmtDonationD;
                if (txtELgAmtDonationD != null)
                {
                    txtELgAmtDonationD.TextChanged -= value2;
                }
                this._txtELgAmtDonationD = value;
                txtELgAmtDonationD = this._txtELgAmtDonationD;
                if (txtELgAmtDonationD != null)
                {
                    txtELgAmtDonationD.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get => this._txtELgAmtDonationC;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtELgAmtDonationA_TextChanged);
                TextBox txtELgAmtDonationC = this._txtELgAmtDonationC;
                if (txtELgAmtDonationC != null)
                {
                    txtELgAmtDonationC.TextChanged -= value2;
                }
                this._txtELgAmtDonationC = value;
                txtELgAmtDonationC = this._txtELgAmtDonationC;
                if (txtELgAmtDonationC != null)
                {
                    txtELgAmtDonationC.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get => this._txtELgAmtDonationB;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtELgAmtDonationA_TextChanged);
                TextBox txtELgAmtDonationB = this._txtELgAmtDonationB;
                if (txtELgAmtDonationB != null)
                {
                    txtELgAmtDonationB.TextChanged -= value2;
                }
                this._txtELgAmtDonationB = value;
                txtELgAmtDonationB = this._txtELgAmtDonationB;
                if (txtELgAmtDonationB != null)
                {
                    txtELgAmtDonationB.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get => this._txtELgAmtDonationA;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtELgAmtDonationA_TextChanged);
                TextBox txtELgAmtDonationA = this._txtELgAmtDonationA;
                if (txtELgAmtDonationA != null)
                {
                    txtELgAmtDonationA.TextChanged -= value2;
                }
                this._txtELgAmtDonationA = value;
                txtELgAmtDonationA = this._txtELgAmtDonationA;
                if (txtELgAmtDonationA != null)
                {
                    txtELgAmtDonationA.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalDonat80G
        {
            get => this._txtTotalDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTotalDonat80G = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationD
        {
            get => this._txtAmtDonationD;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAmtDonationA_TextChanged);
                TextBox txtAmtDonationD = this._txtAmtDonationD;
                if (txtAmtDonationD != null)
                {
                    txtAmtDonationD.TextChanged -= value2;
                }
                this._txtAmtDonationD = value;
                txtAmtDonationD = this._txtAmtDonationD;
                if (txtAmtDonationD != null)
                {
                    txtAmtDonationD.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationC
        {
            get => this._txtAmtDonationC;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAmtDonationA_TextChanged);
                TextBox txtAmtDonationC = this._txtAmtDonationC;
                if (txtAmtDonationC != null)
                {
                    txtAmtDonationC.TextChanged -= value2;
                }
                this._txtAmtDonationC = value;
                txtAmtDonationC = this._txtAmtDonationC;
                if (txtAmtDonationC != null)
                {
                    txtAmtDonationC.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationB
        {
            get => this._txtAmtDonationB;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAmtDonationA_TextChanged);
                TextBox txtAmtDonationB = this._txtAmtDonationB;
                if (txtAmtDonationB != null)
                {
                    txtAmtDonationB.TextChanged -= value2;
                }
                this._txtAmtDonationB = value;
                txtAmtDonationB = this._txtAmtDonationB;
                if (txtAmtDonationB != null)
                {
                    txtAmtDonationB.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationA
        {
            get => this._txtAmtDonationA;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAmtDonationA_TextChanged);
                TextBox txtAmtDonationA = this._txtAmtDonationA;
                if (txtAmtDonationA != null)
                {
                    txtAmtDonationA.TextChanged -= value2;
                }
                this._txtAmtDonationA = value;
                txtAmtDonationA = this._txtAmtDonationA;
                if (txtAmtDonationA != null)
                {
                    txtAmtDonationA.TextChanged += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GD
        {
            get => this._spr80GD;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80GD_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(spr80GD_Change);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(spr80GD_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(spr80GD_MouseDown);
                FpSpread spr80GD = this._spr80GD;
                if (spr80GD != null)
                {
                    spr80GD.Advance -= value2;
                    spr80GD.Change -= value3;
                    spr80GD.EditChange -= value4;
                    spr80GD.MouseDown -= value5;
                }
                this._spr80GD = value;
                spr80GD = this._spr80GD;
                if (spr80GD != null)
                {
                    spr80GD.Advance += value2;
                    spr80GD.Change += value3;
                    spr80GD.EditChange += value4;
                    spr80GD.MouseDown += value5;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get => this._spr80GD_Sheet1;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler value2 = new SheetViewEventHandler(spr80GD_Sheet1_CellChanged);
                SheetView spr80GD_Sheet = this._spr80GD_Sheet1;
                if (spr80GD_Sheet != null)
                {
                    spr80GD_Sheet.CellChanged -= value2;
                }
                this._spr80GD_Sheet1 = value;
                spr80GD_Sheet = this._spr80GD_Sheet1;
                if (spr80GD_Sheet != null)
                {
                    spr80GD_Sheet.CellChanged += value2;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GC
        {
            get => this._spr80GC;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80GC_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(spr80GC_Change);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(spr80GC_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(spr80GC_MouseDown);
                FpSpread spr80GC = this._spr80GC;
                if (spr80GC != null)
                {
                    spr80GC.Advance -= value2;
                    spr80GC.Change -= value3;
                    spr80GC.EditChange -= value4;
                    spr80GC.MouseDown -= value5;
                }
                this._spr80GC = value;
                spr80GC = this._spr80GC;
                if (spr80GC != null)
                {
                    spr80GC.Advance += value2;
                    spr80GC.Change += value3;
                    spr80GC.EditChange += value4;
                    spr80GC.MouseDown += value5;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get => this._spr80GC_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler value2 = new SheetViewEventHandler(spr80GC_Sheet1_CellChanged);
                SheetView spr80GC_Sheet = this._spr80GC_Sheet1;
                if (spr80GC_Sheet != null)
                {
                    spr80GC_Sheet.CellChanged -= value2;
                }
                this._spr80GC_Sheet1 = value;
                spr80GC_Sheet = this._spr80GC_Sheet1;
                if (spr80GC_Sheet != null)
                {
                    spr80GC_Sheet.CellChanged += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GB
        {
            get => this._spr80GB;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80GB_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(spr80GB_Change);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(spr80GB_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(spr80GB_MouseDown);
                FpSpread spr80GB = this._spr80GB;
                if (spr80GB != null)
                {
                    spr80GB.Advance -= value2;
                    spr80GB.Change -= value3;
                    spr80GB.EditChange -= value4;
                    spr80GB.MouseDown -= value5;
                }
                this._spr80GB = value;
                spr80GB = this._spr80GB;
                if (spr80GB != null)
                {
                    spr80GB.Advance += value2;
                    spr80GB.Change += value3;
                    spr80GB.EditChange += value4;
                    spr80GB.MouseDown += value5;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get => this._spr80GB_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler value2 = new SheetViewEventHandler(spr80GB_Sheet1_CellChanged);
                SheetView spr80GB_Sheet = this._spr80GB_Sheet1;
                if (spr80GB_Sheet != null)
                {
                    spr80GB_Sheet.CellChanged -= value2;
                }
                this._spr80GB_Sheet1 = value;
                spr80GB_Sheet = this._spr80GB_Sheet1;
                if (spr80GB_Sheet != null)
                {
                    spr80GB_Sheet.CellChanged += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GA
        {
            get => this._spr80GA;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80GA_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(spr80GA_Change);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(spr80GA_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(spr80GA_MouseDown);
                FpSpread spr80GA = this._spr80GA;
                if (spr80GA != null)
                {
                    spr80GA.Advance -= value2;
                    spr80GA.Change -= value3;
                    spr80GA.EditChange -= value4;
                    spr80GA.MouseDown -= value5;
                }
                this._spr80GA = value;
                spr80GA = this._spr80GA;
                if (spr80GA != null)
                {
                    spr80GA.Advance += value2;
                    spr80GA.Change += value3;
                    spr80GA.EditChange += value4;
                    spr80GA.MouseDown += value5;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get => this._spr80GA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler value2 = new SheetViewEventHandler(spr80GA_Sheet1_CellChanged);
                SheetView spr80GA_Sheet = this._spr80GA_Sheet1;
                if (spr80GA_Sheet != null)
                {
                    spr80GA_Sheet.CellChanged -= value2;
                }
                this._spr80GA_Sheet1 = value;
                spr80GA_Sheet = this._spr80GA_Sheet1;
                if (spr80GA_Sheet != null)
                {
                    spr80GA_Sheet.CellChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label94
        {
            get => this._Label94;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label94 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label113
        {
            get => this._Label113;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label113 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label114
        {
            get => this._Label114;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label114 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label116
        {
            get => this._Label116;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label116 = value;
        }

        internal virtual global::System.Windows.Forms.ToolTip ToolTip1
        {
            get => this._ToolTip1;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._ToolTip1 = value;
        }

        internal virtual global::System.Windows.Forms.ComboBox cboHPType
        {
            get => this._cboHPType;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboHPType = value;
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get => this._mskNoticeDate;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._mskNoticeDate = value;
        }
        internal virtual global::System.Windows.Forms.TextBox txtTaxPayableAfterRebate
        {
            get => this._txtTaxPayableAfterRebate;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTaxPayableAfterRebate_TextChanged);
                TextBox txtTaxPayableAfterRebate = this._txtTaxPayableAfterRebate;
                if (txtTaxPayableAfterRebate != null)
                {
                    txtTaxPayableAfterRebate.TextChanged -= value2;
                }
                this._txtTaxPayableAfterRebate = value;
                txtTaxPayableAfterRebate = this._txtTaxPayableAfterRebate;
                if (txtTaxPayableAfterRebate != null)
                {
                    txtTaxPayableAfterRebate.TextChanged += value2;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label120
        {
            get => this._Label120;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label120 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label121
        {
            get => this._Label121;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label121 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtTCSPaid
        {
            get => this._txtTCSPaid;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox txtTCSPaid = this._txtTCSPaid;
                if (txtTCSPaid != null)
                {
                    txtTCSPaid.TextChanged -= value2;
                }
                this._txtTCSPaid = value;
                txtTCSPaid = this._txtTCSPaid;
                if (txtTCSPaid != null)
                {
                    txtTCSPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label122
        {
            get => this._Label122;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label122 = value;
        }

        internal virtual global::System.Windows.Forms.Label lblFillFrom
        {
            get => this._lblFillFrom;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._lblFillFrom = value;
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox txtPAN
        {
            get => this._txtPAN;
            
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtPAN_LostFocus);
                MaskedTextBox txtPAN = this._txtPAN;
                if (txtPAN != null)
                {
                    txtPAN.LostFocus -= value2;
                }
                this._txtPAN = value;
                txtPAN = this._txtPAN;
                if (txtPAN != null)
                {
                    txtPAN.LostFocus += value2;
                }
            }
        }
    }
}
