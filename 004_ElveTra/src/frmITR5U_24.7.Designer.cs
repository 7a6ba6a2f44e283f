using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get
            {
                return this._sprManuAc_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprManuAc_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get
            {
                return this._sprUnlisted;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprUnlisted_Advance);
                EventHandler value2 = new EventHandler(this.sprUnlisted_Enter);
                EventHandler value3 = new EventHandler(this.sprUnlisted_Leave);
                MouseEventHandler value4 = new MouseEventHandler(this.sprUnlisted_MouseDown);
                FarPoint.Win.Spread.FpSpread sprUnlisted = this._sprUnlisted;
                if (sprUnlisted != null)
                {
                    sprUnlisted.Advance -= value1;
                    ((Control)sprUnlisted).Enter -= value2;
                    ((Control)sprUnlisted).Leave -= value3;
                    ((Control)sprUnlisted).MouseDown -= value4;
                }
                this._sprUnlisted = value;
                sprUnlisted = this._sprUnlisted;
                if (sprUnlisted != null)
                {
                    sprUnlisted.Advance += value1;
                    ((Control)sprUnlisted).Enter += value2;
                    ((Control)sprUnlisted).Leave += value3;
                    ((Control)sprUnlisted).MouseDown += value4;
                }
            }
        }
internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
        {
            get
            {
                return this._sprUnlisted_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprUnlisted_Sheet1 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label401
        {
            get
            {
                return this._Label401;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label401 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label139
        {
            get
            {
                return this._Label139;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label139 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            get
            {
                return this._txtHPArrears;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtHPArrears = value;
            }
        }
internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return this._sprSTCGLand;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSTCGLand_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSTCGLand_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSTCGLand_Advance);
                FarPoint.Win.Spread.FpSpread sprSTCGLand = this._sprSTCGLand;
                if (sprSTCGLand != null)
                {
                    sprSTCGLand.ButtonClicked -= value1;
                    sprSTCGLand.Change -= value2;
                    sprSTCGLand.Advance -= value3;
                }
                this._sprSTCGLand = value;
                sprSTCGLand = this._sprSTCGLand;
                if (sprSTCGLand != null)
                {
                    sprSTCGLand.ButtonClicked += value1;
                    sprSTCGLand.Change += value2;
                    sprSTCGLand.Advance += value3;
                }
            }
        }
internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return this._sprSTCGLand_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSTCGLand_Sheet1 = value;
            }
        }
internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return this._sprLTCGLand;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprLTCGLand_ButtonClicked);
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprLTCGLand_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprLTCGLand_Change);
                FarPoint.Win.Spread.FpSpread sprLTCGLand = this._sprLTCGLand;
                if (sprLTCGLand != null)
                {
                    sprLTCGLand.ButtonClicked -= value1;
                    sprLTCGLand.Advance -= value2;
                    sprLTCGLand.Change -= value3;
                }
                this._sprLTCGLand = value;
                sprLTCGLand = this._sprLTCGLand;
                if (sprLTCGLand != null)
                {
                    sprLTCGLand.ButtonClicked += value1;
                    sprLTCGLand.Advance += value2;
                    sprLTCGLand.Change += value3;
                }
            }
        }
internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return this._sprLTCGLand_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprLTCGLand_Sheet1 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            get
            {
                return this._txtOSOthers;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtDividendsIncome_TextChanged);
                System.Windows.Forms.TextBox txtOSOthers = this._txtOSOthers;
                if ((txtOSOthers != null))
                {
                    txtOSOthers.TextChanged -= value1;
                }
                this._txtOSOthers = value;
                txtOSOthers = this._txtOSOthers;
                if ((txtOSOthers != null))
                {
                    txtOSOthers.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label150
        {
            get
            {
                return this._Label150;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label150 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
        {
            get
            {
                return this._txtOtherGrossIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOtherGrossIncome_TextChanged);
                System.Windows.Forms.TextBox txtOtherGrossIncome = this._txtOtherGrossIncome;
                if ((txtOtherGrossIncome != null))
                {
                    txtOtherGrossIncome.TextChanged -= value1;
                }
                this._txtOtherGrossIncome = value;
                txtOtherGrossIncome = this._txtOtherGrossIncome;
                if ((txtOtherGrossIncome != null))
                {
                    txtOtherGrossIncome.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label175
        {
            get
            {
                return this._Label175;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label175 = value;
            }
        }
internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get
            {
                return this._sprOSOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOSOther_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprOSOther_Advance);
                MouseEventHandler value3 = new MouseEventHandler(this.sprOSOther_MouseDown);
                FarPoint.Win.Spread.FpSpread sprOSOther = this._sprOSOther;
                if (sprOSOther != null)
                {
                    sprOSOther.Change -= value1;
                    sprOSOther.Advance -= value2;
                    ((Control)sprOSOther).MouseDown -= value3;
                }
                this._sprOSOther = value;
                sprOSOther = this._sprOSOther;
                if (sprOSOther != null)
                {
                    sprOSOther.Change += value1;
                    sprOSOther.Advance += value2;
                    ((Control)sprOSOther).MouseDown += value3;
                }
            }
        }
internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            get
            {
                return this._sprOSOther_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOSOther_Sheet1 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return this._txtanyotherpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
                if ((txtanyotherpropinadeqcons562x != null))
                {
                    txtanyotherpropinadeqcons562x.TextChanged -= value1;
                }
                this._txtanyotherpropinadeqcons562x = value;
                txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
                if ((txtanyotherpropinadeqcons562x != null))
                {
                    txtanyotherpropinadeqcons562x.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return this._txtanyotherpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
                if ((txtanyotherpropwithoutcons562x != null))
                {
                    txtanyotherpropwithoutcons562x.TextChanged -= value1;
                }
                this._txtanyotherpropwithoutcons562x = value;
                txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
                if ((txtanyotherpropwithoutcons562x != null))
                {
                    txtanyotherpropwithoutcons562x.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return this._txtimmovpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                System.Windows.Forms.TextBox txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
                if ((txtimmovpropinadeqcons562x != null))
                {
                    txtimmovpropinadeqcons562x.TextChanged -= value1;
                }
                this._txtimmovpropinadeqcons562x = value;
                txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
                if ((txtimmovpropinadeqcons562x != null))
                {
                    txtimmovpropinadeqcons562x.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return this._txtimmovpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                EventHandler value2 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                System.Windows.Forms.TextBox txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
                if ((txtimmovpropwithoutcons562x != null))
                {
                    txtimmovpropwithoutcons562x.TextChanged -= value1;
                    txtimmovpropwithoutcons562x.TextChanged -= value2;
                }
                this._txtimmovpropwithoutcons562x = value;
                txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
                if ((txtimmovpropwithoutcons562x != null))
                {
                    txtimmovpropwithoutcons562x.TextChanged += value1;
                    txtimmovpropwithoutcons562x.TextChanged += value2;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return this._txtOSaggrtvaluewithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
                if ((txtOSaggrtvaluewithoutcons562x != null))
                {
                    txtOSaggrtvaluewithoutcons562x.TextChanged -= value1;
                }
                this._txtOSaggrtvaluewithoutcons562x = value;
                txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
                if ((txtOSaggrtvaluewithoutcons562x != null))
                {
                    txtOSaggrtvaluewithoutcons562x.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return this._Label67;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label67 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label101
        {
            get
            {
                return this._Label101;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label101 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label138
        {
            get
            {
                return this._Label138;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label138 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label144
        {
            get
            {
                return this._Label144;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label144 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label145
        {
            get
            {
                return this._Label145;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label145 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get
            {
                return this._txtTot562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtDividendsIncome_TextChanged);
                System.Windows.Forms.TextBox txtTot562x = this._txtTot562x;
                if ((txtTot562x != null))
                {
                    txtTot562x.TextChanged -= value1;
                }
                this._txtTot562x = value;
                txtTot562x = this._txtTot562x;
                if ((txtTot562x != null))
                {
                    txtTot562x.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label146
        {
            get
            {
                return this._Label146;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label146 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtOSPassInc
        {
            get
            {
                return this._txtOSPassInc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSbnksaving_TextChanged);
                System.Windows.Forms.TextBox txtOSPassInc = this._txtOSPassInc;
                if ((txtOSPassInc != null))
                {
                    txtOSPassInc.TextChanged -= value1;
                }
                this._txtOSPassInc = value;
                txtOSPassInc = this._txtOSPassInc;
                if ((txtOSPassInc != null))
                {
                    txtOSPassInc.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label147
        {
            get
            {
                return this._Label147;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label147 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return this._txtOSotherinterest;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSbnksaving_TextChanged);
                System.Windows.Forms.TextBox txtOSotherinterest = this._txtOSotherinterest;
                if ((txtOSotherinterest != null))
                {
                    txtOSotherinterest.TextChanged -= value1;
                }
                this._txtOSotherinterest = value;
                txtOSotherinterest = this._txtOSotherinterest;
                if ((txtOSotherinterest != null))
                {
                    txtOSotherinterest.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return this._txtOSTaxRefund;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSbnksaving_TextChanged);
                System.Windows.Forms.TextBox txtOSTaxRefund = this._txtOSTaxRefund;
                if ((txtOSTaxRefund != null))
                {
                    txtOSTaxRefund.TextChanged -= value1;
                }
                this._txtOSTaxRefund = value;
                txtOSTaxRefund = this._txtOSTaxRefund;
                if ((txtOSTaxRefund != null))
                {
                    txtOSTaxRefund.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return this._txtOSTermDeposit;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSbnksaving_TextChanged);
                System.Windows.Forms.TextBox txtOSTermDeposit = this._txtOSTermDeposit;
                if ((txtOSTermDeposit != null))
                {
                    txtOSTermDeposit.TextChanged -= value1;
                }
                this._txtOSTermDeposit = value;
                txtOSTermDeposit = this._txtOSTermDeposit;
                if ((txtOSTermDeposit != null))
                {
                    txtOSTermDeposit.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return this._txtOSbnksaving;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOSbnksaving_TextChanged);
                System.Windows.Forms.TextBox txtOSbnksaving = this._txtOSbnksaving;
                if ((txtOSbnksaving != null))
                {
                    txtOSbnksaving.TextChanged -= value1;
                }
                this._txtOSbnksaving = value;
                txtOSbnksaving = this._txtOSbnksaving;
                if ((txtOSbnksaving != null))
                {
                    txtOSbnksaving.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label148
        {
            get
            {
                return this._Label148;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label148 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label149
        {
            get
            {
                return this._Label149;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label149 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label151
        {
            get
            {
                return this._Label151;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label151 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return this._txtDividendsIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtDividendsIncome_TextChanged);
                System.Windows.Forms.TextBox txtDividendsIncome = this._txtDividendsIncome;
                if ((txtDividendsIncome != null))
                {
                    txtDividendsIncome.TextChanged -= value1;
                }
                this._txtDividendsIncome = value;
                txtDividendsIncome = this._txtDividendsIncome;
                if ((txtDividendsIncome != null))
                {
                    txtDividendsIncome.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label152
        {
            get
            {
                return this._Label152;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label152 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return this._txtInterestIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtDividendsIncome_TextChanged);
                System.Windows.Forms.TextBox txtInterestIncome = this._txtInterestIncome;
                if ((txtInterestIncome != null))
                {
                    txtInterestIncome.TextChanged -= value1;
                }
                this._txtInterestIncome = value;
                txtInterestIncome = this._txtInterestIncome;
                if ((txtInterestIncome != null))
                {
                    txtInterestIncome.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtRentalIncome
        {
            get
            {
                return this._txtRentalIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtDividendsIncome_TextChanged);
                System.Windows.Forms.TextBox txtRentalIncome = this._txtRentalIncome;
                if ((txtRentalIncome != null))
                {
                    txtRentalIncome.TextChanged -= value1;
                }
                this._txtRentalIncome = value;
                txtRentalIncome = this._txtRentalIncome;
                if ((txtRentalIncome != null))
                {
                    txtRentalIncome.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label153
        {
            get
            {
                return this._Label153;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label153 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label154
        {
            get
            {
                return this._Label154;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label154 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label156
        {
            get
            {
                return this._Label156;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label156 = value;
            }
        }
internal virtual System.Windows.Forms.Label Label157
        {
            get
            {
                return this._Label157;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label157 = value;
            }
        }
internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get
            {
                return this._txtOS_SI_PassIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtWinningFromLotteries_TextChanged);
                System.Windows.Forms.TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if ((txtOS_SI_PassIncome != null))
                {
                    txtOS_SI_PassIncome.TextChanged -= value1;
                }
                this._txtOS_SI_PassIncome = value;
                txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if ((txtOS_SI_PassIncome != null))
                {
                    txtOS_SI_PassIncome.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOS69D
        {
            get
            {
                return this._txtOS69D;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOS68_TextChanged);
                System.Windows.Forms.TextBox txtOS69D = this._txtOS69D;
                if ((txtOS69D != null))
                {
                    txtOS69D.TextChanged -= value1;
                }
                this._txtOS69D = value;
                txtOS69D = this._txtOS69D;
                if ((txtOS69D != null))
                {
                    txtOS69D.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get
            {
                return this._txtOSTotSI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtIncomeFrmOthSrc_TextChanged);
                System.Windows.Forms.TextBox txtOSTotSI = this._txtOSTotSI;
                if ((txtOSTotSI != null))
                {
                    txtOSTotSI.TextChanged -= value1;
                }
                this._txtOSTotSI = value;
                txtOSTotSI = this._txtOSTotSI;
                if ((txtOSTotSI != null))
                {
                    txtOSTotSI.TextChanged += value1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOS68
        {
            get
            {
                return this._txtOS68;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(this.txtOS68_TextChanged);
                EventHandler value2 = new EventHandler(this.txtOS68_TextChanged);
                System.Windows.Forms.TextBox txtOS68 = this._txtOS68;
                if ((txtOS68 != null))
                {
                    txtOS68.TextChanged -= value1;
                    txtOS68.TextChanged -= value2;
                }
                this._txtOS68 = value;
                txtOS68 = this._txtOS68;
                if ((txtOS68 != null))
                {
                    txtOS68.TextChanged += value1;
                    txtOS68.TextChanged += value2;
                }
            }
        }
    }
}
