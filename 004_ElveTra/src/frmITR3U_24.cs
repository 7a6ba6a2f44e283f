/*
 * Holds the form's control references behind properties, so every read and write of a control goes
 * through an accessor pair backed by a private field. Most setters only store the new reference.
 * Some also move an event subscription, such as TextChanged, Click or a spread control's Change,
 * from the old control to the new one, so each handler stays attached to whichever instance the
 * property currently holds. Several controls share one handler, so an edit in any of them runs the
 * same method. Every setter is marked Synchronized and no getter is, so writes are locked on the
 * form instance while reads take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain accessor pair: the setter only swaps the backing field and attaches no event, so
        /// text changes in this box run no handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }

            // For an instance accessor, MethodImplOptions.Synchronized locks the form object for
            // the whole setter, so two property writes on this form run one after the other. The
            // getter is not marked, so a read takes no lock and can run while a write is in
            // progress.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        /// <summary>
        /// This box and four others (txtHealthEducationCess, txtSurcharge12Perc,
        /// txtAdditionalIncTax18PercAbove, txtAmtPrimaryAdjUs92CE_2A) all feed
        /// txtAmtPrimaryAdjUs92CE_2A_TextChanged. Editing any of the five runs that one method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built before the field changes so the same method can be
                // detached from the old box and attached to the new one. Delegates compare equal
                // when their method and target match, so this new delegate matches the one added
                // earlier and the removal works.
                System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                // On the first assignment the field is still null and there is nothing to detach.
                // Without this check, the -= would dereference null and throw
                // NullReferenceException.
                if (_txtTotalAdditionalTax != null)
                {
                    // If this step were skipped, a replaced box would keep its subscription, and
                    // edits to a control the property no longer points at would still run the
                    // handler.
                    _txtTotalAdditionalTax.TextChanged -= obj;
                }

                // The order is detach from the old box, store, then attach to the new box. This
                // keeps exactly one box subscribed through this property at any time.
                _txtTotalAdditionalTax = value;
                // Assigning null leaves the field null and attaches nothing, so afterwards no box
                // is linked to the handler through this property.
                if (_txtTotalAdditionalTax != null)
                {
                    // Example: assigning box A and then box B leaves A with no subscription and B
                    // with one. Assigning A twice removes and re-adds it, so A still has one
                    // subscription and one edit raises one call. Attaching does not itself raise
                    // TextChanged; only later text changes do.
                    _txtTotalAdditionalTax.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Same detach-store-attach setter as txtTotalAdditionalTax, using the shared
        /// txtAmtPrimaryAdjUs92CE_2A_TextChanged handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Because five boxes share this handler, the method cannot tell from the event
                // alone which box changed. It would have to inspect the sender argument.
                System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged -= obj;
                }

                _txtHealthEducationCess = value;
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Another of the five boxes wired to txtAmtPrimaryAdjUs92CE_2A_TextChanged. Its setter
        /// follows the same null-guarded swap.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler is the same method as for the other four boxes. Renaming or
                // re-signing it affects all five setters at once.
                System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged -= obj;
                }

                _txtSurcharge12Perc = value;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Fifth member of the group that shares txtAmtPrimaryAdjUs92CE_2A_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged -= obj;
                }

                // Between the detach above and the attach below, neither the old nor the new box
                // is linked to the handler.
                _txtAdditionalIncTax18PercAbove = value;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Label386 through Label391 are plain label references with no event wiring. Their setters
        /// only store the value.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label389
        {
            get
            {
                return _Label389;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        /// <summary>
        /// The handler is named after this box, but the other four setters above also attach it. A
        /// change to the handler therefore reaches all five boxes, not just this one.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Creating this delegate on every set is harmless: the removal below matches by
                // method and target, not by delegate instance.
                System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged -= obj;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label392
        {
            get
            {
                return _Label392;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label392 = value;
            }
        }

        /// <summary>
        /// The setter attaches no selection event, so choosing an item in this combo box runs no
        /// handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboOSPFAY
        {
            get
            {
                return _cboOSPFAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOSPFAY = value;
            }
        }

        /// <summary>
        /// cboScheduleAL is a plain combo box reference with no event wiring. Its setter only
        /// stores the value.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboScheduleAL
        {
            get
            {
                return _cboScheduleAL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboScheduleAL = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtDividendOthThan22e_TextChanged, a handler whose name refers to a
        /// different box. The code, not the name, decides which edits trigger it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler here is not shared with the five-box group above. Only this box
                // subscribes to it in this file.
                System.EventHandler obj = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= obj;
                }

                _txtDividend22e = value;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label449
        {
            get
            {
                return _Label449;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label449 = value;
            }
        }

        /// <summary>
        /// txtTaxDeferred17 and txtTaxInc17 are plain text box references. Edits in them run no
        /// handler through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxDeferred17
        {
            get
            {
                return _txtTaxDeferred17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxDeferred17 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxInc17
        {
            get
            {
                return _txtTaxInc17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxInc17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label187
        {
            get
            {
                return _Label187;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label187 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return _Label406;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        /// <summary>
        /// This box is wired to its own handler, txtDividendsIncome_TextChanged, using the same
        /// null-guarded detach and attach.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtDividendsIncome_TextChanged;
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged -= obj;
                }

                _txtDividendsIncome = value;
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Despite lacking a txt prefix, this property holds a TextBox. Its setter attaches no
        /// event.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox TotAdjustAccTax115BACAmt
        {
            get
            {
                return _TotAdjustAccTax115BACAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TotAdjustAccTax115BACAmt = value;
            }
        }

        /// <summary>
        /// This box runs txtExpensesSec57_TextChanged on each text change. The handler's name does
        /// not match this box's name.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            get
            {
                return _txtIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtExpensesSec57_TextChanged;
                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged -= obj;
                }

                _txtIntExp57 = value;
                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Unlike txtIntExp57, this box gets no TextChanged subscription, so edits here run no
        /// handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label337
        {
            get
            {
                return _Label337;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label337 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label335
        {
            get
            {
                return _Label335;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label335 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label342
        {
            get
            {
                return _Label342;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label342 = value;
            }
        }

        /// <summary>
        /// txtSurcharge25ofSIBeforeMarginal and txtSurchargeOnAboveCroreBeforeMarginal are plain
        /// references whose setters only store the value.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get
            {
                return _txtSurcharge25ofSIBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSurcharge25ofSIBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label340
        {
            get
            {
                return _Label340;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label340 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get
            {
                return _txtSurchargeOnAboveCroreBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSurchargeOnAboveCroreBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label341
        {
            get
            {
                return _Label341;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label341 = value;
            }
        }

        /// <summary>
        /// This is the only label in this file with a handler: its setter moves a Click
        /// subscription to Label384_Click. This accessor uses the short type and attribute names
        /// made available by the using directives.
        /// </summary>
        internal virtual Label Label384
        {
            get
            {
                return _Label384;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = Label384_Click;
                // The `is not null` pattern tests the reference directly and ignores any
                // overloaded != operator. For these controls it behaves like the != null checks in
                // the other setters.
                if (_Label384 is not null)
                {
                    _Label384.Click -= eventHandler;
                }

                _Label384 = value;
                if (_Label384 is not null)
                {
                    // With this handler attached, clicking the label runs Label384_Click.
                    // Replacing the label moves the handler to the new instance.
                    _Label384.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// txtAgriIncRule7and8 is a plain text box reference with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAgriIncRule7and8
        {
            get
            {
                return _txtAgriIncRule7and8;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncRule7and8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return _Label416;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label416 = value;
            }
        }

        /// <summary>
        /// No CheckedChanged handler is attached here, so toggling chkOI runs nothing through this
        /// property.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chkOI
        {
            get
            {
                return _chkOI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkOI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label424
        {
            get
            {
                return _Label424;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        /// <summary>
        /// txtIncreliefus89A is not wired, unlike txtIncreliefus89AOS below, which feeds
        /// txtOtherGrossIncome_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {
            get
            {
                return _txtIncreliefus89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIncreliefus89A = value;
            }
        }

        /// <summary>
        /// This box and three others (txtIntrstSec10XIIFirstProviso, txtIntrstSec10XISecondProviso,
        /// txtIntrstSec10XIFirstProviso) all run txtOSbnksaving_TextChanged when their text
        /// changes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
        {
            get
            {
                return _txtIntrstSec10XIISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler's name refers to a box outside this group of four. It is the shared
                // method for all four interest boxes.
                System.EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIISecondProviso = value;
                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label425
        {
            get
            {
                return _Label425;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        /// <summary>
        /// Second of the four boxes sharing txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
        {
            get
            {
                return _txtIntrstSec10XIIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIIFirstProviso = value;
                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return _Label426;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        /// <summary>
        /// Third of the four boxes sharing txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
        {
            get
            {
                return _txtIntrstSec10XISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XISecondProviso = value;
                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label427
        {
            get
            {
                return _Label427;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        /// <summary>
        /// Fourth box in the group. Any of the four changing text runs the same handler once per
        /// change.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
        {
            get
            {
                return _txtIntrstSec10XIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIFirstProviso = value;
                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }

        /// <summary>
        /// txtFamilyPension, txtOSOthNotified89A and txtOSNotified89A all subscribe to
        /// txtFamilyPension_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFamilyPension
        {
            get
            {
                return _txtFamilyPension;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtFamilyPension_TextChanged;
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged -= obj;
                }

                _txtFamilyPension = value;
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label130
        {
            get
            {
                return _Label130;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        /// <summary>
        /// Shares txtFamilyPension_TextChanged with txtFamilyPension and txtOSNotified89A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A
        {
            get
            {
                return _txtOSOthNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtFamilyPension_TextChanged;
                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged -= obj;
                }

                _txtOSOthNotified89A = value;
                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return _Label446;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        /// <summary>
        /// Third subscriber to txtFamilyPension_TextChanged, with the same null-guarded swap.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSNotified89A
        {
            get
            {
                return _txtOSNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtFamilyPension_TextChanged;
                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged -= obj;
                }

                _txtOSNotified89A = value;
                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// This spread control exposes a Change event whose delegate type is
        /// FarPoint.Win.Spread.ChangeEventHandler, not System.EventHandler. Its setter moves the
        /// sprOS89A_Change subscription the same way the text box setters move TextChanged.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
        {
            get
            {
                return _sprOS89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate type must match the Change event's signature. An EventHandler
                // delegate would not compile against this event.
                FarPoint.Win.Spread.ChangeEventHandler obj = sprOS89A_Change;
                if (_sprOS89A != null)
                {
                    _sprOS89A.Change -= obj;
                }

                _sprOS89A = value;
                if (_sprOS89A != null)
                {
                    _sprOS89A.Change += obj;
                }
            }
        }

        /// <summary>
        /// The sheet view gets no subscription. The Change handler is attached to the spread
        /// control in sprOS89A, not to this sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            get
            {
                return _sprOS89A_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS89A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return _Label450;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        /// <summary>
        /// This box runs txtOtherGrossIncome_TextChanged, a handler named after a different box,
        /// whenever its text changes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            get
            {
                return _txtIncreliefus89AOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtOtherGrossIncome_TextChanged;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= obj;
                }

                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label451
        {
            get
            {
                return _Label451;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        /// <summary>
        /// Plain text box reference with no event wiring. Its setter only stores the value under
        /// the form lock.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY
        {
            get
            {
                return _txtTaxDeferredPayableCY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxDeferredPayableCY = value;
            }
        }
    }
}
