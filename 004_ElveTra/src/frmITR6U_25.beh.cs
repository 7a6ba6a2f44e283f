/*
 * Exposes the form's controls (labels, combo boxes, text boxes, a masked text box, a check box, a
 * picture box, a panel, a button and several FpSpread grids with their SheetView sheets) as
 * overridable internal properties over private backing fields. Every getter returns the stored
 * field directly, and every setter carries MethodImplOptions.Synchronized, so assignments lock on
 * the form instance while reads take no lock. Setters of controls that raise events first unhook
 * the form's handler methods from the control being replaced, then store the new control, then
 * hook the same handlers onto it. Event wiring therefore follows whatever control the property
 * holds at the moment. Setting a property to null detaches everything and attaches nothing.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {

        /// <summary>
        /// Plain pass-through property. The setter only replaces the backing field and wires no
        /// events, and the getter reads the field without taking the lock.
        /// </summary>
        internal virtual Label Label368
        {
            get
            {
                return _Label368;
            }

            // Synchronized on an instance accessor locks on this form object while the set runs.
            // All synchronized setters of the form are therefore serialized against one another,
            // though not against the unlocked getters.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label368 = value;
            }
        }

        internal virtual Label Label367
        {
            get
            {
                return _Label367;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label367 = value;
            }
        }

        internal virtual Label Label370
        {
            get
            {
                return _Label370;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label370 = value;
            }
        }

        internal virtual Label Label371
        {
            get
            {
                return _Label371;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        internal virtual Label Label372
        {
            get
            {
                return _Label372;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }

        /// <summary>
        /// Combo box with no handlers attached here. Reacting to its selection needs a handler
        /// hooked up elsewhere or added to this setter in the detach/attach pattern used below.
        /// </summary>
        internal virtual ComboBox cboUnderLiquidation
        {
            get
            {
                return _cboUnderLiquidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboUnderLiquidation = value;
            }
        }

        /// <summary>
        /// Like the other plain combo boxes, this one only swaps the field. Replacing the control
        /// does not carry over any event subscriptions made on the old instance outside this
        /// property.
        /// </summary>
        internal virtual ComboBox cboIsIfsc
        {
            get
            {
                return _cboIsIfsc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIsIfsc = value;
            }
        }

        internal virtual ComboBox cboRegistratedLaw
        {
            get
            {
                return _cboRegistratedLaw;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRegistratedLaw = value;
            }
        }

        internal virtual ComboBox cbo90A1
        {
            get
            {
                return _cbo90A1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo90A1 = value;
            }
        }

        internal virtual ComboBox cboTurnOver
        {
            get
            {
                return _cboTurnOver;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTurnOver = value;
            }
        }

        /// <summary>
        /// One of the few combo boxes here whose events are wired in its setter: TextChanged goes
        /// to cbo115BA_TextChanged and SelectedIndexChanged goes to cbo115BA_SelectedIndexChanged.
        /// </summary>
        internal virtual ComboBox cbo115BA
        {
            get
            {
                return _cbo115BA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are built before the swap. Delegates made from the same instance
                // method on the same form compare equal, which is what lets the -= below remove
                // the ones added by an earlier set.
                EventHandler value2 = cbo115BA_TextChanged;
                EventHandler value3 = cbo115BA_SelectedIndexChanged;
                ComboBox cbo115BA = _cbo115BA;
                // The null check covers the first assignment, when nothing is stored yet, and any
                // assignment that follows setting the property to null.
                if (cbo115BA != null)
                {
                    cbo115BA.TextChanged -= value2;
                    cbo115BA.SelectedIndexChanged -= value3;
                }

                // The field is stored and then read back, so the handlers go onto exactly what the
                // field now holds. For example, assigning the same ComboBox twice detaches and
                // then reattaches, which leaves one subscription per event rather than two.
                _cbo115BA = value;
                cbo115BA = _cbo115BA;
                if (cbo115BA != null)
                {
                    cbo115BA.TextChanged += value2;
                    cbo115BA.SelectedIndexChanged += value3;
                }
            }
        }

        internal virtual Label Label373
        {
            get
            {
                return _Label373;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }

        /// <summary>
        /// Text box with no events wired. Its text is only read or written by code that goes
        /// through this property.
        /// </summary>
        internal virtual TextBox txtAuditFirmRegNo
        {
            get
            {
                return _txtAuditFirmRegNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditFirmRegNo = value;
            }
        }

        /// <summary>
        /// Grid whose ButtonClicked and Change events are routed to sprOL_ButtonClicked and
        /// sprOL_Change. Its sheet is held in the separate sprOL_Sheet1 property, which has no
        /// wiring.
        /// </summary>
        internal virtual FpSpread sprOL
        {
            get
            {
                return _sprOL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate types match the FpSpread event signatures: EditorNotifyEventHandler
                // for ButtonClicked and ChangeEventHandler for Change. A handler with any other
                // signature would not compile here.
                EditorNotifyEventHandler value2 = sprOL_ButtonClicked;
                ChangeEventHandler value3 = sprOL_Change;
                FpSpread sprOL = _sprOL;
                if (sprOL != null)
                {
                    // Detaching happens on the outgoing grid before the field changes. If that
                    // grid stays alive somewhere else, it no longer calls into this form.
                    sprOL.ButtonClicked -= value2;
                    sprOL.Change -= value3;
                }

                _sprOL = value;
                sprOL = _sprOL;
                if (sprOL != null)
                {
                    sprOL.ButtonClicked += value2;
                    sprOL.Change += value3;
                }
            }
        }

        /// <summary>
        /// The sheet property holds a SheetView beside its FpSpread, but this setter does not link
        /// the two or check that the sheet belongs to sprOL.
        /// </summary>
        internal virtual SheetView sprOL_Sheet1
        {
            get
            {
                return _sprOL_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOL_Sheet1 = value;
            }
        }

        internal virtual Label Label374
        {
            get
            {
                return _Label374;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label374 = value;
            }
        }

        /// <summary>
        /// TextChanged on this box goes to txtSurcharge_TextChanged. The handler's name differs
        /// from the property's, so trace that method rather than one named after txtSur25.
        /// </summary>
        internal virtual TextBox txtSur25
        {
            get
            {
                return _txtSur25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSurcharge_TextChanged;
                // The local txtSur holds the outgoing control first and the incoming one after the
                // store. Reusing one variable keeps the detach and attach aimed at the correct
                // instance.
                TextBox txtSur = _txtSur25;
                if (txtSur != null)
                {
                    txtSur.TextChanged -= value2;
                }

                _txtSur25 = value;
                txtSur = _txtSur25;
                if (txtSur != null)
                {
                    txtSur.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label376
        {
            get
            {
                return _Label376;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        /// <summary>
        /// Plain text box with no events of its own. Changes to txtSur25 do not reach it through
        /// anything in this setter.
        /// </summary>
        internal virtual TextBox txtTotalSur
        {
            get
            {
                return _txtTotalSur;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSur = value;
            }
        }

        /// <summary>
        /// The masked text box and chk92E below are stored independently. Any link between the
        /// check box state and the mask's contents is not made in these properties.
        /// </summary>
        internal virtual MaskedTextBox msk92E
        {
            get
            {
                return _msk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _msk92E = value;
            }
        }

        internal virtual CheckBox chk92E
        {
            get
            {
                return _chk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk92E = value;
            }
        }
        #region Control Declaration

        /// <summary>
        /// Plain label property inside the control declaration region; the setter only swaps the
        /// field.
        /// </summary>
        internal virtual Label Label381
        {
            get
            {
                return _Label381;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        /// <summary>
        /// Grid wired for MouseDown only, to sprBankForeign_MouseDown. Cell edits on this grid
        /// raise no Change handler through this property.
        /// </summary>
        internal virtual FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // MouseEventHandler is the standard WinForms mouse signature, so the handler
                // receives the button and position of the press.
                MouseEventHandler value2 = sprBankForeign_MouseDown;
                FpSpread sprBankForeign = _sprBankForeign;
                if (sprBankForeign != null)
                {
                    sprBankForeign.MouseDown -= value2;
                }

                // Storing before reattaching means a null assignment ends with the old grid
                // unhooked and no grid hooked.
                _sprBankForeign = value;
                sprBankForeign = _sprBankForeign;
                if (sprBankForeign != null)
                {
                    sprBankForeign.MouseDown += value2;
                }
            }
        }

        internal virtual SheetView sprBankForeign_Sheet1
        {
            get
            {
                return _sprBankForeign_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box; no validation or formatting is attached to its text here.
        /// </summary>
        internal virtual TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        internal virtual Label Label382
        {
            get
            {
                return _Label382;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        /// <summary>
        /// Picture box whose Click event runs picFin_Click, so the image acts as a clickable
        /// control.
        /// </summary>
        internal virtual PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = picFin_Click;
                // The local shares the property's name and shadows it inside the setter; every use
                // below refers to the captured field value, not a recursive property access.
                PictureBox picFin = _picFin;
                if (picFin != null)
                {
                    picFin.Click -= value2;
                }

                _picFin = value;
                picFin = _picFin;
                if (picFin != null)
                {
                    picFin.Click += value2;
                }
            }
        }

        internal virtual Label Label383
        {
            get
            {
                return _Label383;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        /// <summary>
        /// Plain combo box; its items and selection are not touched by this accessor.
        /// </summary>
        internal virtual ComboBox cboIAS
        {
            get
            {
                return _cboIAS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIAS = value;
            }
        }

        /// <summary>
        /// The two country-code boxes are separate plain properties with no events, so nothing here
        /// keeps them consistent with each other.
        /// </summary>
        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get
            {
                return _txtCountryCodeMobileNo2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get
            {
                return _txtCountryCodeMobileNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        /// <summary>
        /// Grid with the most wiring in this form: Advance, ComboCloseUp, MouseDown, Leave and
        /// Enter each go to their own sprOwnership_ handler.
        /// </summary>
        internal virtual FpSpread sprOwnership
        {
            get
            {
                return _sprOwnership;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Five delegates are captured up front so that the same instances serve both the
                // detach block and the attach block.
                AdvanceEventHandler value2 = sprOwnership_Advance;
                EditorNotifyEventHandler value3 = sprOwnership_ComboCloseUp;
                MouseEventHandler value4 = sprOwnership_MouseDown;
                EventHandler value5 = sprOwnership_Leave;
                EventHandler value6 = sprOwnership_Enter;
                FpSpread sprOwnership = _sprOwnership;
                if (sprOwnership != null)
                {
                    // All five are removed from the old grid before the swap. Leaving any one
                    // attached would keep that event calling this form from the replaced grid.
                    sprOwnership.Advance -= value2;
                    sprOwnership.ComboCloseUp -= value3;
                    sprOwnership.MouseDown -= value4;
                    sprOwnership.Leave -= value5;
                    sprOwnership.Enter -= value6;
                }

                _sprOwnership = value;
                sprOwnership = _sprOwnership;
                if (sprOwnership != null)
                {
                    // Attach order matches detach order. Each event still gets exactly one
                    // subscription per assignment, even when the same grid is assigned again.
                    sprOwnership.Advance += value2;
                    sprOwnership.ComboCloseUp += value3;
                    sprOwnership.MouseDown += value4;
                    sprOwnership.Leave += value5;
                    sprOwnership.Enter += value6;
                }
            }
        }

        /// <summary>
        /// Sheet for sprOwnership, stored without events like the other SheetView properties.
        /// </summary>
        internal virtual SheetView sprOwnership_Sheet1
        {
            get
            {
                return _sprOwnership_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOwnership_Sheet1 = value;
            }
        }

        internal virtual Label Label384
        {
            get
            {
                return _Label384;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual Label Label418
        {
            get
            {
                return _Label418;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        /// <summary>
        /// This box and txtInt234C, txtInt234B and txtInt234A all feed TextChanged to the single
        /// handler txtInt234A_TextChanged. For example, typing in txtInt234C runs that handler with
        /// txtInt234C as the sender.
        /// </summary>
        internal virtual TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared handler is referenced by name, so the delegate built here equals the
                // ones built in the three sibling setters. Each box keeps its own subscription
                // because the subscriptions sit on different controls.
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox txtInt234F = _txtInt234F;
                if (txtInt234F != null)
                {
                    txtInt234F.TextChanged -= value2;
                }

                _txtInt234F = value;
                txtInt234F = _txtInt234F;
                if (txtInt234F != null)
                {
                    txtInt234F.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same shared handler as txtInt234F. Replacing this box moves only its own subscription
        /// and leaves the other three boxes wired.
        /// </summary>
        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox txtInt234C = _txtInt234C;
                if (txtInt234C != null)
                {
                    txtInt234C.TextChanged -= value2;
                }

                _txtInt234C = value;
                txtInt234C = _txtInt234C;
                if (txtInt234C != null)
                {
                    txtInt234C.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same shared handler. An edit to any of the four interest boxes reaches one routine,
        /// which must use the sender or read all four boxes to tell them apart.
        /// </summary>
        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox txtInt234B = _txtInt234B;
                if (txtInt234B != null)
                {
                    txtInt234B.TextChanged -= value2;
                }

                _txtInt234B = value;
                txtInt234B = _txtInt234B;
                if (txtInt234B != null)
                {
                    txtInt234B.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The box the shared handler is named after, wired exactly like its three siblings.
        /// </summary>
        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox txtInt234A = _txtInt234A;
                if (txtInt234A != null)
                {
                    txtInt234A.TextChanged -= value2;
                }

                _txtInt234A = value;
                txtInt234A = _txtInt234A;
                if (txtInt234A != null)
                {
                    txtInt234A.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label424
        {
            get
            {
                return _Label424;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual Label Label425
        {
            get
            {
                return _Label425;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        internal virtual Label Label691
        {
            get
            {
                return _Label691;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label691 = value;
            }
        }

        /// <summary>
        /// Grid whose Change event goes to sprDPM_Change. It is the first of four grids here that
        /// are each wired only for Change, each to its own handler.
        /// </summary>
        internal virtual FpSpread sprDPM
        {
            get
            {
                return _sprDPM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only Change is wired here, so button clicks or mouse presses in this grid reach
                // no form handler through this setter.
                ChangeEventHandler value2 = sprDPM_Change;
                FpSpread sprDPM = _sprDPM;
                if (sprDPM != null)
                {
                    sprDPM.Change -= value2;
                }

                _sprDPM = value;
                sprDPM = _sprDPM;
                if (sprDPM != null)
                {
                    sprDPM.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDPM_Sheet1
        {
            get
            {
                return _sprDPM_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDPM_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid whose Change event goes to sprDOA_Change, using the same single-event pattern as
        /// sprDPM.
        /// </summary>
        internal virtual FpSpread sprDOA
        {
            get
            {
                return _sprDOA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDOA_Change;
                FpSpread sprDOA = _sprDOA;
                if (sprDOA != null)
                {
                    sprDOA.Change -= value2;
                }

                _sprDOA = value;
                sprDOA = _sprDOA;
                if (sprDOA != null)
                {
                    sprDOA.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDOA_Sheet1
        {
            get
            {
                return _sprDOA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDOA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid whose Change event goes to sprDCG_Change, using the same single-event pattern.
        /// </summary>
        internal virtual FpSpread sprDCG
        {
            get
            {
                return _sprDCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDCG_Change;
                FpSpread sprDCG = _sprDCG;
                if (sprDCG != null)
                {
                    sprDCG.Change -= value2;
                }

                _sprDCG = value;
                sprDCG = _sprDCG;
                if (sprDCG != null)
                {
                    sprDCG.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDCG_Sheet1
        {
            get
            {
                return _sprDCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDCG_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid whose Change event goes to sprDEP_Change. Replacing it moves only this one
        /// subscription.
        /// </summary>
        internal virtual FpSpread sprDEP
        {
            get
            {
                return _sprDEP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDEP_Change;
                FpSpread sprDEP = _sprDEP;
                if (sprDEP != null)
                {
                    sprDEP.Change -= value2;
                }

                _sprDEP = value;
                sprDEP = _sprDEP;
                if (sprDEP != null)
                {
                    sprDEP.Change += value2;
                }
            }
        }

        /// <summary>
        /// Sheet for sprDEP, stored without events.
        /// </summary>
        internal virtual SheetView sprDEP_Sheet1
        {
            get
            {
                return _sprDEP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDEP_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box with no events. Nothing in its setter recalculates it from the DTAA text
        /// boxes below.
        /// </summary>
        internal virtual TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        internal virtual Label Label101
        {
            get
            {
                return _Label101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        /// <summary>
        /// Plain text box with no handler, so edits to it trigger no recalculation from this
        /// property.
        /// </summary>
        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        internal virtual Label Label272
        {
            get
            {
                return _Label272;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label272 = value;
            }
        }

        internal virtual Label Label273
        {
            get
            {
                return _Label273;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label273 = value;
            }
        }

        /// <summary>
        /// Plain panel property; the setter does not touch its child controls.
        /// </summary>
        internal virtual Panel Panel5
        {
            get
            {
                return _Panel5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel5 = value;
            }
        }

        /// <summary>
        /// Button with no Click wired in its setter. Pressing it does nothing unless a handler is
        /// attached elsewhere.
        /// </summary>
        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button2 = value;
            }
        }

        /// <summary>
        /// Grid stored without any event wiring, unlike the other FpSpread properties in this form.
        /// Its sheet is held in SheetView7.
        /// </summary>
        internal virtual FpSpread FpSpread6
        {
            get
            {
                return _FpSpread6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread6 = value;
            }
        }

        internal virtual SheetView SheetView7
        {
            get
            {
                return _SheetView7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView7 = value;
            }
        }

        #endregion Control Declaration
    }
}
