#pragma warning disable CS0108
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : global::System.Windows.Forms.Form
    {
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTDS16A")]
        private global::System.Windows.Forms.TextBox _txtTDS16A;

        internal virtual global::System.Windows.Forms.TextBox txtTDS16A
        {
            get
            {
                return this._txtTDS16A;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtTotalTDS16_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtTDS16A;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtTDS16A = value;
                textBox = this._txtTDS16A;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label196")]
        private global::System.Windows.Forms.Label _Label196;

        internal virtual global::System.Windows.Forms.Label Label196
        {
            get
            {
                return this._Label196;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label196 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16A")]
        private global::FarPoint.Win.Spread.FpSpread _sprTDS16A;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return this._sprTDS16A;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDS16A_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprTDS16A_Change);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprTDS16A_MouseDown);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprTDS16A_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprTDS16A_Leave);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDS16A_EditChange);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDS16A_ComboCloseUp);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprTDS16A;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.MouseDown -= mouseEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.EditChange -= editorNotifyEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler2;
                }
                this._sprTDS16A = value;
                fpSpread = this._sprTDS16A;
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Change += changeEventHandler;
                    fpSpread.MouseDown += mouseEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.EditChange += editorNotifyEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler2;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16A_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return this._sprTDS16A_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprTDS16A_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationA")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationA;

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get
            {
                return this._txtELgAmtDonationA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtELgAmtDonationA_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtELgAmtDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtELgAmtDonationA = value;
                textBox = this._txtELgAmtDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationD")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationD;

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get
            {
                return this._txtELgAmtDonationD;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtELgAmtDonationA_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtELgAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtELgAmtDonationD = value;
                textBox = this._txtELgAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationC")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationC;

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get
            {
                return this._txtELgAmtDonationC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtELgAmtDonationA_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtELgAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtELgAmtDonationC = value;
                textBox = this._txtELgAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationB")]
        private global::System.Windows.Forms.TextBox _txtELgAmtDonationB;

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get
            {
                return this._txtELgAmtDonationB;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtELgAmtDonationA_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtELgAmtDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtELgAmtDonationB = value;
                textBox = this._txtELgAmtDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIncChargebleIT3")]
        private global::FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return this._sprIncChargebleIT3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprIncChargebleIT3_Advance);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprIncChargebleIT3_ComboCloseUp);
                global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprIncChargebleIT3_Change);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprIncChargebleIT3_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprIncChargebleIT3 = value;
                fpSpread = this._sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Change += changeEventHandler;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIncChargebleIT3_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return this._sprIncChargebleIT3_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprIncChargebleIT3_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtISchEITotal")]
        private global::System.Windows.Forms.TextBox _txtISchEITotal;

        internal virtual global::System.Windows.Forms.TextBox txtISchEITotal
        {
            get
            {
                return this._txtISchEITotal;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtISchEITotal = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSchdSITotal")]
        private global::System.Windows.Forms.TextBox _txtSchdSITotal;

        internal virtual global::System.Windows.Forms.TextBox txtSchdSITotal
        {
            get
            {
                return this._txtSchdSITotal;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSITAXTotal_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtSchdSITotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtSchdSITotal = value;
                textBox = this._txtSchdSITotal;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return this._sprITR2SchdFSI;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprITR2SchdFSI_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchdFSI_ComboCloseUp);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchdFSI_MouseMove);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchdFSI_EditChange);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchdFSI;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.MouseMove -= mouseEventHandler;
                    fpSpread.EditChange -= editorNotifyEventHandler2;
                }
                this._sprITR2SchdFSI = value;
                fpSpread = this._sprITR2SchdFSI;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.MouseMove += mouseEventHandler;
                    fpSpread.EditChange += editorNotifyEventHandler2;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return this._sprITR2SchdFSI_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchdFSI_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTANotAppl")]
        private global::System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        internal virtual global::System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get
            {
                return this._txtTotIncDTANotAppl;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtTotIncDTANotAppl_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtTotIncDTANotAppl;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtTotIncDTANotAppl = value;
                textBox = this._txtTotIncDTANotAppl;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTAAppl")]
        private global::System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        internal virtual global::System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get
            {
                return this._txtTotIncDTAAppl;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtTotIncDTAAppl_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtTotIncDTAAppl;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtTotIncDTAAppl = value;
                textBox = this._txtTotIncDTAAppl;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchdT")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchdT;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchdT
        {
            get
            {
                return this._sprSchdT;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchdT = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return this._sprITR2SchdTR_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchdTR_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return this._sprITR2SchdTR;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprITR2SchdTR_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchdTR_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchdTR_Advance);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchdTR_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchdTR;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchdTR = value;
                fpSpread = this._sprITR2SchdTR;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return this._sprSchITR2FAA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FAA_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchITR2FAA_Advance);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprSchITR2FAA_Leave);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprSchITR2FAA_Enter);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FAA_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FAA;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Leave -= eventHandler;
                    fpSpread.Enter -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprSchITR2FAA = value;
                fpSpread = this._sprSchITR2FAA;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Leave += eventHandler;
                    fpSpread.Enter += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return this._sprSchITR2FAA_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FAA_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return this._sprITR2SchFAB;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAB_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAB_Advance);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprITR2SchFAB_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprITR2SchFAB_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAB_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAB;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchFAB = value;
                fpSpread = this._sprITR2SchFAB;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return this._sprITR2SchFAB_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAB_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return this._sprITR2SchFAC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAC_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAC_Advance);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprITR2SchFAC_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprITR2SchFAC_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAC_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAC;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchFAC = value;
                fpSpread = this._sprITR2SchFAC;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return this._sprITR2SchFAC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAC_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return this._sprITR2SchFAD;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAD_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAD_Advance);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprITR2SchFAD_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprITR2SchFAD_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAD_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAD;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchFAD = value;
                fpSpread = this._sprITR2SchFAD;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return this._sprITR2SchFAD_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAD_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return this._sprITR2SchFAE;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAE_Advance);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAE_ComboCloseUp);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprITR2SchFAE_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprITR2SchFAE_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAE_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAE;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchFAE = value;
                fpSpread = this._sprITR2SchFAE;
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get
            {
                return this._sprITR2SchFAE_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAE_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF")]
        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return this._sprITR2SchFAF;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAF_ComboCloseUp);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAF_Advance);
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprITR2SchFAF_Enter);
                global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprITR2SchFAF_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAF_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAF;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= mouseEventHandler;
                }
                this._sprITR2SchFAF = value;
                fpSpread = this._sprITR2SchFAF;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += mouseEventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get
            {
                return this._sprITR2SchFAF_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAF_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboSch5A")]
        private global::System.Windows.Forms.ComboBox _cboSch5A;

        internal virtual global::System.Windows.Forms.ComboBox cboSch5A
        {
            get
            {
                return this._cboSch5A;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboYesNo_SelectedIndexChanged);
                global::System.Windows.Forms.ComboBox comboBox = this._cboSch5A;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= eventHandler;
                }
                this._cboSch5A = value;
                comboBox = this._cboSch5A;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += eventHandler;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label220")]
        private global::System.Windows.Forms.Label _Label220;

        internal virtual global::System.Windows.Forms.Label Label220
        {
            get
            {
                return this._Label220;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label220 = value;
            }
        }
    }
}
#pragma warning restore CS0108
