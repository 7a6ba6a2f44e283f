using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR4_26 : Form
    {
        internal virtual TextBox txtGTOother
        {
            get
            {
                return this._txtGTOother;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtGTOother_TextChanged);
                TextBox value3 = this._txtGTOother;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtGTOother = value;
                value3 = this._txtGTOother;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtGTOaccount
        {
            get
            {
                return this._txtGTOaccount;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtGTOother_TextChanged);
                TextBox value3 = this._txtGTOaccount;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtGTOaccount = value;
                value3 = this._txtGTOaccount;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnSalary
        {
            get
            {
                return this._sprTDSOnSalary;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDSOnSalary_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDSOnSalary_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDSOnSalary_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.sprTDSOnSalary_MouseDown);
                FarPoint.Win.Spread.FpSpread sprTDSOnSalary = this._sprTDSOnSalary;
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
        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1
        {
            get
            {
                return this._sprTDSOnSalary_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTDSOnSalary_Sheet1 = value;
            }
        }
        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return this._txtTotTaxDeductedFrmSal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotTaxDeductedFrmSal = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal
        {
            get
            {
                return this._sprTDSOnOthThanSal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDSOnOthThanSal_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDSOnOthThanSal_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDSOnOthThanSal_EditChange);
                EventHandler value5 = new EventHandler(this.sprTDSOnOthThanSal_Enter);
                EventHandler value6 = new EventHandler(this.sprTDSOnOthThanSal_Leave);
                MouseEventHandler value7 = new MouseEventHandler(this.sprTDSOnOthThanSal_MouseDown);
                FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal = this._sprTDSOnOthThanSal;
                if (sprTDSOnOthThanSal != null)
                {
                    sprTDSOnOthThanSal.Change -= value2;
                    sprTDSOnOthThanSal.Advance -= value3;
                    sprTDSOnOthThanSal.EditChange -= value4;
                    sprTDSOnOthThanSal.Enter -= value5;
                    sprTDSOnOthThanSal.Leave -= value6;
                    sprTDSOnOthThanSal.MouseDown -= value7;
                }
                this._sprTDSOnOthThanSal = value;
                sprTDSOnOthThanSal = this._sprTDSOnOthThanSal;
                if (sprTDSOnOthThanSal != null)
                {
                    sprTDSOnOthThanSal.Change += value2;
                    sprTDSOnOthThanSal.Advance += value3;
                    sprTDSOnOthThanSal.EditChange += value4;
                    sprTDSOnOthThanSal.Enter += value5;
                    sprTDSOnOthThanSal.Leave += value6;
                    sprTDSOnOthThanSal.MouseDown += value7;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1
        {
            get
            {
                return this._sprTDSOnOthThanSal_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTDSOnOthThanSal_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return this._sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTCS_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTCS_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTCS_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.sprTCS_MouseDown);
                EventHandler value6 = new EventHandler(this.sprTCS_Enter);
                EventHandler value7 = new EventHandler(this.sprTCS_Leave);
                FarPoint.Win.Spread.FpSpread sprTCS = this._sprTCS;
                if (sprTCS != null)
                {
                    sprTCS.Change -= value2;
                    sprTCS.Advance -= value3;
                    sprTCS.EditChange -= value4;
                    sprTCS.MouseDown -= value5;
                    sprTCS.Enter -= value6;
                    sprTCS.Leave -= value7;
                }
                this._sprTCS = value;
                sprTCS = this._sprTCS;
                if (sprTCS != null)
                {
                    sprTCS.Change += value2;
                    sprTCS.Advance += value3;
                    sprTCS.EditChange += value4;
                    sprTCS.MouseDown += value5;
                    sprTCS.Enter += value6;
                    sprTCS.Leave += value7;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return this._sprTCS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTCS_Sheet1 = value;
            }
        }
        internal virtual TextBox txtTotAmtClaimed
        {
            get
            {
                return this._txtTotAmtClaimed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotAmtClaimed = value;
            }
        }
        internal virtual TextBox txtTCSTotAmtClaimed
        {
            get
            {
                return this._txtTCSTotAmtClaimed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTCSTotAmtClaimed = value;
            }
        }
        internal virtual TextBox txtTotEligibleDonat80G
        {
            get
            {
                return this._txtTotEligibleDonat80G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotEligibleDonat80G = value;
            }
        }
        internal virtual TextBox txtELgAmtDonationD
        {
            get
            {
                return this._txtELgAmtDonationD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
                TextBox value3 = this._txtELgAmtDonationD;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtELgAmtDonationD = value;
                value3 = this._txtELgAmtDonationD;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return this._txtELgAmtDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
                TextBox value3 = this._txtELgAmtDonationC;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtELgAmtDonationC = value;
                value3 = this._txtELgAmtDonationC;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtELgAmtDonationB
        {
            get
            {
                return this._txtELgAmtDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
                TextBox value3 = this._txtELgAmtDonationB;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtELgAmtDonationB = value;
                value3 = this._txtELgAmtDonationB;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtELgAmtDonationA
        {
            get
            {
                return this._txtELgAmtDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
                TextBox value3 = this._txtELgAmtDonationA;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtELgAmtDonationA = value;
                value3 = this._txtELgAmtDonationA;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtTotalDonat80G
        {
            get
            {
                return this._txtTotalDonat80G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDonat80G = value;
            }
        }
        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return this._txtAmtDonationD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtAmtDonationA_TextChanged);
                TextBox value3 = this._txtAmtDonationD;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtAmtDonationD = value;
                value3 = this._txtAmtDonationD;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return this._txtAmtDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtAmtDonationA_TextChanged);
                TextBox value3 = this._txtAmtDonationC;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtAmtDonationC = value;
                value3 = this._txtAmtDonationC;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return this._txtAmtDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtAmtDonationA_TextChanged);
                TextBox value3 = this._txtAmtDonationB;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtAmtDonationB = value;
                value3 = this._txtAmtDonationB;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return this._txtAmtDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtAmtDonationA_TextChanged);
                TextBox value3 = this._txtAmtDonationA;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtAmtDonationA = value;
                value3 = this._txtAmtDonationA;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return this._spr80GD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GD_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80GD_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80GD = this._spr80GD;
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
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return this._spr80GD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(this.spr80GD_Sheet1_CellChanged);
                FarPoint.Win.Spread.SheetView spr80GD_Sheet = this._spr80GD_Sheet1;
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
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return this._spr80GC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GC_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GC_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GC_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80GC_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80GC = this._spr80GC;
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
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return this._spr80GC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(this.spr80GC_Sheet1_CellChanged);
                FarPoint.Win.Spread.SheetView spr80GC_Sheet = this._spr80GC_Sheet1;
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
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return this._spr80GB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GB_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80GB_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80GB = this._spr80GB;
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
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return this._spr80GB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(this.spr80GB_Sheet1_CellChanged);
                FarPoint.Win.Spread.SheetView spr80GB_Sheet = this._spr80GB_Sheet1;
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
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return this._spr80GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GA_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80GA_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80GA = this._spr80GA;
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
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return this._spr80GA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler value2 = new FarPoint.Win.Spread.SheetViewEventHandler(this.spr80GA_Sheet1_CellChanged);
                FarPoint.Win.Spread.SheetView spr80GA_Sheet = this._spr80GA_Sheet1;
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
        internal virtual Label Label94
        {
            get
            {
                return this._Label94;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label94 = value;
            }
        }
        internal virtual Label Label113
        {
            get
            {
                return this._Label113;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label113 = value;
            }
        }
        internal virtual Label Label114
        {
            get
            {
                return this._Label114;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label114 = value;
            }
        }
        internal virtual Label Label116
        {
            get
            {
                return this._Label116;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label116 = value;
            }
        }
        internal virtual ToolTip ToolTip1
        {
            get
            {
                return this._ToolTip1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._ToolTip1 = value;
            }
        }
        internal virtual MaskedTextBox mskNoticeDate
        {
            get
            {
                return this._mskNoticeDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mskNoticeDate = value;
            }
        }
        internal virtual TextBox txtTaxPayableAfterRebate
        {
            get
            {
                return this._txtTaxPayableAfterRebate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTaxPayableAfterRebate_TextChanged);
                TextBox value3 = this._txtTaxPayableAfterRebate;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtTaxPayableAfterRebate = value;
                value3 = this._txtTaxPayableAfterRebate;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label120
        {
            get
            {
                return this._Label120;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label120 = value;
            }
        }
        internal virtual Label Label121
        {
            get
            {
                return this._Label121;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label121 = value;
            }
        }
        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return this._txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtAdvTaxPaid_TextChanged);
                TextBox value3 = this._txtTCSPaid;
                if (value3 != null)
                {
                    value3.TextChanged -= value2;
                }
                this._txtTCSPaid = value;
                value3 = this._txtTCSPaid;
                if (value3 != null)
                {
                    value3.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label122
        {
            get
            {
                return this._Label122;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label122 = value;
            }
        }
    }
}
