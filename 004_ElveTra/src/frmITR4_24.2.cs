/*
 * Exposes the form's controls through properties whose setters keep event subscriptions attached
 * to whichever control instance is current. Each event-bearing setter builds its handler delegate,
 * unsubscribes it from the control in the backing field, stores the new control, and then
 * subscribes the delegate to that stored control. Reassigning a control therefore does not leave a
 * handler on a discarded control, and does not double it on a reused one. Several text boxes route
 * TextChanged to one shared handler, so editing any of them runs the same method. The spreadsheet
 * properties wire mouse, advance and combo close-up events the same way, while the label and plain
 * text-box properties only store and return their field.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR4_24 : Form
    {
        /// <summary>
        /// Text box whose TextChanged event is bound to txtBusinessIncome_TextChanged. Replacing
        /// the control through this setter moves that binding from the old instance to the new one.
        /// </summary>
        internal virtual TextBox txtBusinessIncome
        {
            get => _txtBusinessIncome;
            // Synchronized on an instance member makes the setter lock on the form object for its
            // whole body. Two threads assigning at once cannot interleave the detach, store and
            // attach steps, which could otherwise leave a handler on the wrong control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate built from the same method and the same form instance compares
                // equal to the one subscribed earlier. That equality is what lets the -= below
                // remove the earlier subscription, even though it is a different delegate object.
                EventHandler value2 = txtBusinessIncome_TextChanged;
                var businessIncome = _txtBusinessIncome;
                // The field is null until a control is first stored, and in that case the detach
                // step is skipped. When the same control is assigned twice, this removal followed
                // by the re-add leaves exactly one subscription.
                if (businessIncome != null) businessIncome.TextChanged -= value2;
                // The store must come between the detach and the attach. Detaching reads the
                // previous control and attaching reads the new one, so swapping the order would
                // bind the wrong instance.
                _txtBusinessIncome = value;
                businessIncome = _txtBusinessIncome;
                // The attach reads back from the field instead of using value directly. Assigning
                // null therefore unsubscribes the old control and subscribes nothing.
                if (businessIncome != null) businessIncome.TextChanged += value2;
            }
        }

        /// <summary>
        /// Label properties have no events wired. Their setters only replace the field under the
        /// same instance lock as the other setters.
        /// </summary>
        internal virtual Label Label33
        {
            get => _Label33;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label33 = value;
        }

        internal virtual Label Label41
        {
            get => _Label41;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label41 = value;
        }

        internal virtual Label Label40
        {
            get => _Label40;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label40 = value;
        }

        /// <summary>
        /// This box is wired to txtInterest234A_TextChanged, not to a handler named after itself.
        /// Typing in it runs the same method as typing in txtInterest234A.
        /// </summary>
        internal virtual TextBox txtInterest234C
        {
            get => _txtInterest234C;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the handler shared by the three interest boxes. Renaming or removing it
                // affects all three setters at once.
                EventHandler value2 = txtInterest234A_TextChanged;
                var interest234C = _txtInterest234C;
                if (interest234C != null) interest234C.TextChanged -= value2;
                _txtInterest234C = value;
                interest234C = _txtInterest234C;
                if (interest234C != null) interest234C.TextChanged += value2;
            }
        }

        /// <summary>
        /// Like txtInterest234C, this box feeds the shared txtInterest234A_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtInterest234B
        {
            get => _txtInterest234B;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInterest234A_TextChanged;
                var interest234B = _txtInterest234B;
                if (interest234B != null) interest234B.TextChanged -= value2;
                _txtInterest234B = value;
                interest234B = _txtInterest234B;
                if (interest234B != null) interest234B.TextChanged += value2;
            }
        }

        /// <summary>
        /// This is the third box bound to txtInterest234A_TextChanged. A change in any of A, B or C
        /// reaches that one handler, which cannot tell from the wiring alone which box fired.
        /// </summary>
        internal virtual TextBox txtInterest234A
        {
            get => _txtInterest234A;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInterest234A_TextChanged;
                var interest234A = _txtInterest234A;
                if (interest234A != null) interest234A.TextChanged -= value2;
                _txtInterest234A = value;
                interest234A = _txtInterest234A;
                if (interest234A != null) interest234A.TextChanged += value2;
            }
        }

        /// <summary>
        /// This box carries its own TextChanged handler, txtTotIntrstPayable_TextChanged, which no
        /// other property in this code uses.
        /// </summary>
        internal virtual TextBox txtTotIntrstPayable
        {
            get => _txtTotIntrstPayable;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotIntrstPayable_TextChanged;
                var totIntrstPayable = _txtTotIntrstPayable;
                if (totIntrstPayable != null) totIntrstPayable.TextChanged -= value2;
                _txtTotIntrstPayable = value;
                totIntrstPayable = _txtTotIntrstPayable;
                if (totIntrstPayable != null) totIntrstPayable.TextChanged += value2;
            }
        }

        /// <summary>
        /// The TextChanged event is bound to txtBalanceTaxPayable_TextChanged, and the binding
        /// moves with each assignment of a new control.
        /// </summary>
        internal virtual TextBox txtBalanceTaxPayable
        {
            get => _txtBalanceTaxPayable;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBalanceTaxPayable_TextChanged;
                var balanceTaxPayable = _txtBalanceTaxPayable;
                if (balanceTaxPayable != null) balanceTaxPayable.TextChanged -= value2;
                _txtBalanceTaxPayable = value;
                balanceTaxPayable = _txtBalanceTaxPayable;
                if (balanceTaxPayable != null) balanceTaxPayable.TextChanged += value2;
            }
        }

        /// <summary>
        /// This box does not have a handler of its own. It is bound to
        /// txtTaxPlusSCEduCess_TextChanged, the same method used by txtTaxPlusSCEduCess.
        /// </summary>
        internal virtual TextBox txtRelief89
        {
            get => _txtRelief89;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPlusSCEduCess_TextChanged;
                var relief = _txtRelief89;
                if (relief != null) relief.TextChanged -= value2;
                _txtRelief89 = value;
                relief = _txtRelief89;
                if (relief != null) relief.TextChanged += value2;
            }
        }

        /// <summary>
        /// This is the second box bound to txtTaxPlusSCEduCess_TextChanged. Edits here and edits in
        /// txtRelief89 run the same handler.
        /// </summary>
        internal virtual TextBox txtTaxPlusSCEduCess
        {
            get => _txtTaxPlusSCEduCess;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPlusSCEduCess_TextChanged;
                var taxPlusSCEduCess = _txtTaxPlusSCEduCess;
                if (taxPlusSCEduCess != null) taxPlusSCEduCess.TextChanged -= value2;
                _txtTaxPlusSCEduCess = value;
                taxPlusSCEduCess = _txtTaxPlusSCEduCess;
                if (taxPlusSCEduCess != null) taxPlusSCEduCess.TextChanged += value2;
            }
        }

        /// <summary>
        /// The TextChanged event is bound to txtEducationCess_TextChanged, a handler no other
        /// property here uses.
        /// </summary>
        internal virtual TextBox txtEducationCess
        {
            get => _txtEducationCess;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtEducationCess_TextChanged;
                var educationCess = _txtEducationCess;
                if (educationCess != null) educationCess.TextChanged -= value2;
                _txtEducationCess = value;
                educationCess = _txtEducationCess;
                if (educationCess != null) educationCess.TextChanged += value2;
            }
        }

        /// <summary>
        /// The TextChanged event is bound to txtTaxPayableIncome_TextChanged and is rewired
        /// whenever the control is replaced.
        /// </summary>
        internal virtual TextBox txtTaxPayableIncome
        {
            get => _txtTaxPayableIncome;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayableIncome_TextChanged;
                var taxPayableIncome = _txtTaxPayableIncome;
                if (taxPayableIncome != null) taxPayableIncome.TextChanged -= value2;
                _txtTaxPayableIncome = value;
                taxPayableIncome = _txtTaxPayableIncome;
                if (taxPayableIncome != null) taxPayableIncome.TextChanged += value2;
            }
        }

        internal virtual Label Label44
        {
            get => _Label44;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label44 = value;
        }

        internal virtual Label Label43
        {
            get => _Label43;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label43 = value;
        }

        internal virtual Label Label42
        {
            get => _Label42;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label42 = value;
        }

        internal virtual Label Label39
        {
            get => _Label39;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label39 = value;
        }

        internal virtual Label Label38
        {
            get => _Label38;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label38 = value;
        }

        internal virtual Label Label37
        {
            get => _Label37;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label37 = value;
        }

        internal virtual Label Label48
        {
            get => _Label48;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label48 = value;
        }

        /// <summary>
        /// Unlike its neighbours, this text box gets no TextChanged handler from its setter.
        /// Changes to its text trigger nothing through this property.
        /// </summary>
        internal virtual TextBox txtTaxPayable
        {
            get => _txtTaxPayable;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTaxPayable = value;
        }

        /// <summary>
        /// The TextChanged event is bound to txtTotalTaxPaid_TextChanged, a separate handler from
        /// the one shared by the three payment boxes below.
        /// </summary>
        internal virtual TextBox txtTotalTaxPaid
        {
            get => _txtTotalTaxPaid;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalTaxPaid_TextChanged;
                var totalTaxPaid = _txtTotalTaxPaid;
                if (totalTaxPaid != null) totalTaxPaid.TextChanged -= value2;
                _txtTotalTaxPaid = value;
                totalTaxPaid = _txtTotalTaxPaid;
                if (totalTaxPaid != null) totalTaxPaid.TextChanged += value2;
            }
        }

        /// <summary>
        /// This box feeds txtAdvTaxPaid_TextChanged, the handler shared with txtTDSPaid and
        /// txtAdvTaxPaid.
        /// </summary>
        internal virtual TextBox txtSATaxPaid
        {
            get => _txtSATaxPaid;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var sATaxPaid = _txtSATaxPaid;
                if (sATaxPaid != null) sATaxPaid.TextChanged -= value2;
                _txtSATaxPaid = value;
                sATaxPaid = _txtSATaxPaid;
                if (sATaxPaid != null) sATaxPaid.TextChanged += value2;
            }
        }

        /// <summary>
        /// This is the second of the three boxes bound to txtAdvTaxPaid_TextChanged. Editing it
        /// runs the same method as editing the advance-tax box.
        /// </summary>
        internal virtual TextBox txtTDSPaid
        {
            get => _txtTDSPaid;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var tDSPaid = _txtTDSPaid;
                if (tDSPaid != null) tDSPaid.TextChanged -= value2;
                _txtTDSPaid = value;
                tDSPaid = _txtTDSPaid;
                if (tDSPaid != null) tDSPaid.TextChanged += value2;
            }
        }

        /// <summary>
        /// This is the third box on txtAdvTaxPaid_TextChanged. Any of the three payment boxes
        /// changing reaches this one handler.
        /// </summary>
        internal virtual TextBox txtAdvTaxPaid
        {
            get => _txtAdvTaxPaid;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var advTaxPaid = _txtAdvTaxPaid;
                if (advTaxPaid != null) advTaxPaid.TextChanged -= value2;
                _txtAdvTaxPaid = value;
                advTaxPaid = _txtAdvTaxPaid;
                if (advTaxPaid != null) advTaxPaid.TextChanged += value2;
            }
        }

        internal virtual Label Label56
        {
            get => _Label56;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label56 = value;
        }

        internal virtual Label Label55
        {
            get => _Label55;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label55 = value;
        }

        internal virtual Label Label54
        {
            get => _Label54;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label54 = value;
        }

        internal virtual Label Label53
        {
            get => _Label53;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label53 = value;
        }

        internal virtual Label Label52
        {
            get => _Label52;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label52 = value;
        }

        internal virtual Label Label51
        {
            get => _Label51;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label51 = value;
        }

        /// <summary>
        /// The setter only stores the control and wires no event to it.
        /// </summary>
        internal virtual TextBox txtRefund
        {
            get => _txtRefund;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtRefund = value;
        }

        internal virtual Label Label58
        {
            get => _Label58;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label58 = value;
        }

        /// <summary>
        /// These TRP text boxes get no handlers from their setters and are plain stored references.
        /// </summary>
        internal virtual TextBox txtTRPAmount
        {
            get => _txtTRPAmount;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTRPAmount = value;
        }

        internal virtual TextBox txtNameOfTRP
        {
            get => _txtNameOfTRP;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtNameOfTRP = value;
        }

        internal virtual TextBox txtTRPIDNo
        {
            get => _txtTRPIDNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTRPIDNo = value;
        }

        internal virtual Label Label78
        {
            get => _Label78;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label78 = value;
        }

        internal virtual Label Label77
        {
            get => _Label77;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label77 = value;
        }

        internal virtual Label Label76
        {
            get => _Label76;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label76 = value;
        }

        internal virtual Label Label75
        {
            get => _Label75;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label75 = value;
        }

        /// <summary>
        /// This masked text box is stored without any event wiring, so its setter behaves like the
        /// label setters.
        /// </summary>
        internal virtual MaskedTextBox mskFormDate
        {
            get => _mskFormDate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskFormDate = value;
        }

        internal virtual TextBox txtVerificationPAN
        {
            get => _txtVerificationPAN;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtVerificationPAN = value;
        }

        internal virtual TextBox txtFormPlace
        {
            get => _txtFormPlace;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtFormPlace = value;
        }

        internal virtual Label Label73
        {
            get => _Label73;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label73 = value;
        }

        internal virtual Label Label72
        {
            get => _Label72;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label72 = value;
        }

        internal virtual Label Label71
        {
            get => _Label71;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label71 = value;
        }

        internal virtual TextBox txtFatherName
        {
            get => _txtFatherName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtFatherName = value;
        }

        internal virtual TextBox txtFullName
        {
            get => _txtFullName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtFullName = value;
        }

        /// <summary>
        /// This spreadsheet control has only its MouseDown event bound, to spr44ADBuss_MouseDown.
        /// The detach and attach pattern is the same as for the text boxes, with a
        /// MouseEventHandler in place of an EventHandler.
        /// </summary>
        internal virtual FpSpread spr44ADBuss
        {
            get => _spr44ADBuss;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The local variable below shadows the property name inside this setter. It always
                // reads the backing field, never the property itself.
                MouseEventHandler value2 = spr44ADBuss_MouseDown;
                var spr44ADBuss = _spr44ADBuss;
                if (spr44ADBuss != null) spr44ADBuss.MouseDown -= value2;
                _spr44ADBuss = value;
                spr44ADBuss = _spr44ADBuss;
                if (spr44ADBuss != null) spr44ADBuss.MouseDown += value2;
            }
        }

        /// <summary>
        /// Three events are wired on this spreadsheet control: Advance, ComboCloseUp and MouseDown.
        /// All three are detached from the old control before the field changes, and all three are
        /// attached to the new one afterwards, so the control never holds only part of the set.
        /// </summary>
        internal virtual FpSpread sprNatureOfBusiness
        {
            get => _sprNatureOfBusiness;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each event takes its own FarPoint delegate type, so the three handlers are built
                // as separately typed delegates rather than one EventHandler.
                AdvanceEventHandler value2 = sprNatureOfBusiness_Advance;
                EditorNotifyEventHandler value3 = sprNatureOfBusiness_ComboCloseUp;
                MouseEventHandler value4 = sprNatureOfBusiness_MouseDown;
                var sprNatureOfBusiness = _sprNatureOfBusiness;
                // The null guard skips all three removals when no control was stored before.
                if (sprNatureOfBusiness != null)
                {
                    sprNatureOfBusiness.Advance -= value2;
                    sprNatureOfBusiness.ComboCloseUp -= value3;
                    sprNatureOfBusiness.MouseDown -= value4;
                }

                // The field is replaced only after every old subscription is gone. This keeps the
                // ComboCloseUp or Advance handlers from staying live on a control that is no
                // longer referenced here.
                _sprNatureOfBusiness = value;
                sprNatureOfBusiness = _sprNatureOfBusiness;
                // Assigning null leaves the field empty, and this guard then attaches nothing.
                if (sprNatureOfBusiness != null)
                {
                    sprNatureOfBusiness.Advance += value2;
                    sprNatureOfBusiness.ComboCloseUp += value3;
                    sprNatureOfBusiness.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view is held separately from sprNatureOfBusiness, and the spreadsheet setter
        /// does not touch it. Replacing the spreadsheet control does not update this property.
        /// </summary>
        internal virtual SheetView sprNatureOfBusiness_Sheet1
        {
            get => _sprNatureOfBusiness_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprNatureOfBusiness_Sheet1 = value;
        }

        internal virtual Label Label90
        {
            get => _Label90;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label90 = value;
        }

        internal virtual Label Label88
        {
            get => _Label88;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label88 = value;
        }

        internal virtual Label Label84
        {
            get => _Label84;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label84 = value;
        }

        internal virtual Label Label99
        {
            get => _Label99;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label99 = value;
        }

        /// <summary>
        /// The TextChanged event is bound to txtPIncFrmHVehicles_TextChanged, a handler used by no
        /// other property here.
        /// </summary>
        internal virtual TextBox txtPIncFrmHVehicles
        {
            get => _txtPIncFrmHVehicles;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPIncFrmHVehicles_TextChanged;
                var pIncFrmHVehicles = _txtPIncFrmHVehicles;
                if (pIncFrmHVehicles != null) pIncFrmHVehicles.TextChanged -= value2;
                _txtPIncFrmHVehicles = value;
                pIncFrmHVehicles = _txtPIncFrmHVehicles;
                if (pIncFrmHVehicles != null) pIncFrmHVehicles.TextChanged += value2;
            }
        }

        /// <summary>
        /// This box shares txtGTOother_TextChanged with txtGTOaccount, so a change in either box
        /// runs the same method.
        /// </summary>
        internal virtual TextBox txtGTOother
        {
            get => _txtGTOother;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGTOother_TextChanged;
                var gTOother = _txtGTOother;
                if (gTOother != null) gTOother.TextChanged -= value2;
                _txtGTOother = value;
                gTOother = _txtGTOother;
                if (gTOother != null) gTOother.TextChanged += value2;
            }
        }

        /// <summary>
        /// This box is bound to txtGTOother_TextChanged rather than to a handler of its own,
        /// matching txtGTOother.
        /// </summary>
        internal virtual TextBox txtGTOaccount
        {
            get => _txtGTOaccount;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGTOother_TextChanged;
                var gTOaccount = _txtGTOaccount;
                if (gTOaccount != null) gTOaccount.TextChanged -= value2;
                _txtGTOaccount = value;
                gTOaccount = _txtGTOaccount;
                if (gTOaccount != null) gTOaccount.TextChanged += value2;
            }
        }
    }
}
