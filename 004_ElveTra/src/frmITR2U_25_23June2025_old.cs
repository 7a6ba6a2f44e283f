/*
 * Holds a set of the frmITR2U_25 form's child controls (text boxes, labels, a combo box, and
 * FarPoint FpSpread grids with their SheetView objects) as internal virtual properties over
 * private backing fields. Each setter is marked Synchronized, so an assignment runs while holding
 * the lock on the form instance, but reads take no lock. The FpSpread setters also move event
 * subscriptions. They detach this form's handler methods from the grid currently held, store the
 * new grid, and attach the same handlers to it, so only the grid currently assigned raises into
 * those handlers. Sheet views, text boxes, labels and the combo box are stored and returned with
 * no event wiring.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Plain accessor pair. The getter returns the backing field, which is null until something
        /// assigns it, and the setter only stores the control. No events of this text box are
        /// subscribed through this property.
        /// </summary>
        internal virtual TextBox txttotHPInt
        {
            get
            {
                return this._txttotHPInt;
            }
            // Synchronized on an instance setter locks on the form object for the whole call, so
            // it serialises with every other Synchronized setter of this form. The getter has no
            // attribute and reads the field without that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txttotHPInt = value;
            }
        }

        /// <summary>
        /// Label accessors like this one store and return the control and nothing else. None of
        /// them attach handlers, so changing which Label is assigned has no side effects here.
        /// </summary>
        internal virtual Label Label489
        {
            get
            {
                return this._Label489;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label489 = value;
            }
        }

        /// <summary>
        /// Being virtual, a subclass may override this accessor. An override of the setter that
        /// does not call the base setter would skip the handler move below and leave the new grid
        /// unwired.
        /// </summary>
        internal virtual FpSpread sprHPInterest
        {
            get
            {
                return this._sprHPInterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegate objects are built on every call. Removing them with -= still
                // matches the ones added on an earlier call, because delegates compare equal when
                // they share the same target instance and method.
                ChangeEventHandler value2 = new ChangeEventHandler(sprHPInterest_Change);
                AdvanceEventHandler value3 = new AdvanceEventHandler(sprHPInterest_Advance);
                MouseEventHandler value4 = new MouseEventHandler(sprHPInterest_MouseDown);
                // The local shadows the property name. It first holds the outgoing grid and is
                // reused below for the incoming one.
                FpSpread sprHPInterest = this._sprHPInterest;
                // On the first assignment the field is still null, so the detach step is skipped
                // and only the attach step below runs.
                if (sprHPInterest != null)
                {
                    // Detaching has to happen before the field is overwritten. After that the old
                    // grid is no longer reachable from here, and if it stayed alive it would keep
                    // calling this form's handlers.
                    sprHPInterest.Change -= value2;
                    sprHPInterest.Advance -= value3;
                    sprHPInterest.MouseDown -= value4;
                }
                // Assigning the grid that is already held removes and re-adds each handler. That
                // leaves one subscription per event instead of doubling them.
                this._sprHPInterest = value;
                sprHPInterest = this._sprHPInterest;
                // Assigning null leaves the form holding no grid and no subscriptions, since the
                // old grid was already detached above.
                if (sprHPInterest != null)
                {
                    // From here on, cell changes, cell advance and mouse-down on the new grid call
                    // sprHPInterest_Change, sprHPInterest_Advance and sprHPInterest_MouseDown on
                    // this form.
                    sprHPInterest.Change += value2;
                    sprHPInterest.Advance += value3;
                    sprHPInterest.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// This sheet view has its own field and is not read from the grid property. Assigning a
        /// new sprHPInterest does not update it, and nothing in these accessors keeps the two in
        /// step.
        /// </summary>
        internal virtual SheetView sprHPInterest_Sheet1
        {
            get
            {
                return this._sprHPInterest_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual Label Label490
        {
            get
            {
                return this._Label490;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label490 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor with no wiring. It stores whatever control is assigned,
        /// including null.
        /// </summary>
        internal virtual TextBox txtPRANNumber
        {
            get
            {
                return this._txtPRANNumber;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtPRANNumber = value;
            }
        }

        internal virtual Label Label491
        {
            get
            {
                return this._Label491;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label491 = value;
            }
        }

        /// <summary>
        /// Uses the same detach, store, attach sequence as sprHPInterest, bound to the
        /// spr80CDetails_* handler methods.
        /// </summary>
        internal virtual FpSpread spr80CDetails
        {
            get
            {
                return this._spr80CDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handlers are built here in Advance, Change, MouseDown order, which differs from
                // the grid above. Build order does not change which event gets which handler,
                // because each delegate is attached to its own named event.
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80CDetails_Advance);
                ChangeEventHandler value3 = new ChangeEventHandler(spr80CDetails_Change);
                MouseEventHandler value4 = new MouseEventHandler(spr80CDetails_MouseDown);
                FpSpread spr80CDetails = this._spr80CDetails;
                if (spr80CDetails != null)
                {
                    spr80CDetails.Advance -= value2;
                    spr80CDetails.Change -= value3;
                    spr80CDetails.MouseDown -= value4;
                }
                this._spr80CDetails = value;
                // Reloading the field into the local means the attach step always targets what was
                // actually stored. A subclass override of the getter is not involved, because the
                // field is read directly.
                spr80CDetails = this._spr80CDetails;
                if (spr80CDetails != null)
                {
                    spr80CDetails.Advance += value2;
                    spr80CDetails.Change += value3;
                    spr80CDetails.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Stored independently of spr80CDetails. Replacing the grid leaves this sheet view
        /// pointing at whatever was assigned to it before.
        /// </summary>
        internal virtual SheetView spr80CDetails_Sheet1
        {
            get
            {
                return this._spr80CDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80CDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stores and returns the text box only. This property computes no total and attaches
        /// nothing.
        /// </summary>
        internal virtual TextBox txtTot80C
        {
            get
            {
                return this._txtTot80C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80C = value;
            }
        }

        internal virtual Label Label492
        {
            get
            {
                return this._Label492;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label492 = value;
            }
        }

        internal virtual Label Label493
        {
            get
            {
                return this._Label493;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label493 = value;
            }
        }

        /// <summary>
        /// Plain accessor with no handlers, so text typed into this box raises nothing through this
        /// property.
        /// </summary>
        internal virtual TextBox txtTot80EE
        {
            get
            {
                return this._txtTot80EE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EE = value;
            }
        }

        internal virtual Label Label494
        {
            get
            {
                return this._Label494;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label494 = value;
            }
        }

        /// <summary>
        /// Plain accessor. Assigning a different TextBox simply replaces the reference, and the
        /// previous control keeps whatever state it had.
        /// </summary>
        internal virtual TextBox txtTot80E
        {
            get
            {
                return this._txtTot80E;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80E = value;
            }
        }

        internal virtual Label Label495
        {
            get
            {
                return this._Label495;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label495 = value;
            }
        }

        internal virtual Label Label496
        {
            get
            {
                return this._Label496;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label496 = value;
            }
        }

        /// <summary>
        /// This grid and the sprInt80E, sprInt80EEA, sprInt80EEB and spr80DHealthIns grids below
        /// build handlers in Advance, MouseDown, Change order. Each grid is bound only to its own
        /// like-named handler methods, so this wiring never routes one grid's events into another
        /// grid's handlers.
        /// </summary>
        internal virtual FpSpread sprInt80EE
        {
            get
            {
                return this._sprInt80EE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprInt80EE_Advance);
                MouseEventHandler value3 = new MouseEventHandler(sprInt80EE_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(sprInt80EE_Change);
                // Same ordering rule as the other grids: the outgoing grid is detached before the
                // field changes, then the incoming grid is attached.
                FpSpread sprInt80EE = this._sprInt80EE;
                if (sprInt80EE != null)
                {
                    sprInt80EE.Advance -= value2;
                    sprInt80EE.MouseDown -= value3;
                    sprInt80EE.Change -= value4;
                }
                this._sprInt80EE = value;
                sprInt80EE = this._sprInt80EE;
                if (sprInt80EE != null)
                {
                    sprInt80EE.Advance += value2;
                    sprInt80EE.MouseDown += value3;
                    sprInt80EE.Change += value4;
                }
            }
        }

        /// <summary>
        /// Independent field. It is not refreshed when sprInt80EE is reassigned.
        /// </summary>
        internal virtual SheetView sprInt80EE_Sheet1
        {
            get
            {
                return this._sprInt80EE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EE_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wires sprInt80E_Advance, sprInt80E_MouseDown and sprInt80E_Change to whichever grid is
        /// assigned, after removing them from the previous one.
        /// </summary>
        internal virtual FpSpread sprInt80E
        {
            get
            {
                return this._sprInt80E;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprInt80E_Advance);
                MouseEventHandler value3 = new MouseEventHandler(sprInt80E_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(sprInt80E_Change);
                FpSpread sprInt80E = this._sprInt80E;
                if (sprInt80E != null)
                {
                    sprInt80E.Advance -= value2;
                    sprInt80E.MouseDown -= value3;
                    sprInt80E.Change -= value4;
                }
                this._sprInt80E = value;
                sprInt80E = this._sprInt80E;
                if (sprInt80E != null)
                {
                    sprInt80E.Advance += value2;
                    sprInt80E.MouseDown += value3;
                    sprInt80E.Change += value4;
                }
            }
        }

        /// <summary>
        /// Sheet view stored on its own. Nothing here links it to the sprInt80E grid.
        /// </summary>
        internal virtual SheetView sprInt80E_Sheet1
        {
            get
            {
                return this._sprInt80E_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80E_Sheet1 = value;
            }
        }

        internal virtual Label Label497
        {
            get
            {
                return this._Label497;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label497 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor. The value it shows is not derived by this property.
        /// </summary>
        internal virtual TextBox txtTot80EEB
        {
            get
            {
                return this._txtTot80EEB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEB = value;
            }
        }

        internal virtual Label Label498
        {
            get
            {
                return this._Label498;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label498 = value;
            }
        }

        internal virtual Label Label499
        {
            get
            {
                return this._Label499;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label499 = value;
            }
        }

        /// <summary>
        /// Moves the three sprInt80EEA_* handlers from the old grid to the new one. A null
        /// assignment only detaches.
        /// </summary>
        internal virtual FpSpread sprInt80EEA
        {
            get
            {
                return this._sprInt80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprInt80EEA_Advance);
                MouseEventHandler value3 = new MouseEventHandler(sprInt80EEA_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(sprInt80EEA_Change);
                FpSpread sprInt80EEA = this._sprInt80EEA;
                if (sprInt80EEA != null)
                {
                    sprInt80EEA.Advance -= value2;
                    sprInt80EEA.MouseDown -= value3;
                    sprInt80EEA.Change -= value4;
                }
                this._sprInt80EEA = value;
                sprInt80EEA = this._sprInt80EEA;
                if (sprInt80EEA != null)
                {
                    sprInt80EEA.Advance += value2;
                    sprInt80EEA.MouseDown += value3;
                    sprInt80EEA.Change += value4;
                }
            }
        }

        /// <summary>
        /// Independent sheet view field with no handlers of its own.
        /// </summary>
        internal virtual SheetView sprInt80EEA_Sheet1
        {
            get
            {
                return this._sprInt80EEA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor with no event wiring.
        /// </summary>
        internal virtual TextBox txt80EEAStampValue
        {
            get
            {
                return this._txt80EEAStampValue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80EEAStampValue = value;
            }
        }

        /// <summary>
        /// Label stored without wiring. It has the same accessor shape as the numbered labels.
        /// </summary>
        internal virtual Label lbl80EEA
        {
            get
            {
                return this._lbl80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl80EEA = value;
            }
        }

        internal virtual Label Label500
        {
            get
            {
                return this._Label500;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label500 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor. It only stores and returns the control.
        /// </summary>
        internal virtual TextBox txtTot80EEA
        {
            get
            {
                return this._txtTot80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEA = value;
            }
        }

        /// <summary>
        /// Moves the sprInt80EEB_* handlers between grids, using the same delegate-equality removal
        /// as the grids above.
        /// </summary>
        internal virtual FpSpread sprInt80EEB
        {
            get
            {
                return this._sprInt80EEB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(sprInt80EEB_Advance);
                MouseEventHandler value3 = new MouseEventHandler(sprInt80EEB_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(sprInt80EEB_Change);
                FpSpread sprInt80EEB = this._sprInt80EEB;
                if (sprInt80EEB != null)
                {
                    sprInt80EEB.Advance -= value2;
                    sprInt80EEB.MouseDown -= value3;
                    sprInt80EEB.Change -= value4;
                }
                this._sprInt80EEB = value;
                sprInt80EEB = this._sprInt80EEB;
                if (sprInt80EEB != null)
                {
                    sprInt80EEB.Advance += value2;
                    sprInt80EEB.MouseDown += value3;
                    sprInt80EEB.Change += value4;
                }
            }
        }

        /// <summary>
        /// Not updated by the sprInt80EEB setter, so the two must be assigned separately.
        /// </summary>
        internal virtual SheetView sprInt80EEB_Sheet1
        {
            get
            {
                return this._sprInt80EEB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Moves the spr80DHealthIns2a_* Advance, MouseDown and Change handlers. Reassigning the
        /// same grid still leaves one subscription per event.
        /// </summary>
        internal virtual FpSpread spr80DHealthIns2a
        {
            get
            {
                return this._spr80DHealthIns2a;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80DHealthIns2a_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80DHealthIns2a_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(spr80DHealthIns2a_Change);
                FpSpread spr80DHealthIns2a = this._spr80DHealthIns2a;
                if (spr80DHealthIns2a != null)
                {
                    spr80DHealthIns2a.Advance -= value2;
                    spr80DHealthIns2a.MouseDown -= value3;
                    spr80DHealthIns2a.Change -= value4;
                }
                this._spr80DHealthIns2a = value;
                spr80DHealthIns2a = this._spr80DHealthIns2a;
                if (spr80DHealthIns2a != null)
                {
                    spr80DHealthIns2a.Advance += value2;
                    spr80DHealthIns2a.MouseDown += value3;
                    spr80DHealthIns2a.Change += value4;
                }
            }
        }

        /// <summary>
        /// Independent sheet view field with no wiring.
        /// </summary>
        internal virtual SheetView spr80DHealthIns2a_Sheet1
        {
            get
            {
                return this._spr80DHealthIns2a_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2a_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same handler move for the spr80DHealthIns1a_* methods. The detach runs before the store
        /// so the old grid stops reaching this form.
        /// </summary>
        internal virtual FpSpread spr80DHealthIns1a
        {
            get
            {
                return this._spr80DHealthIns1a;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80DHealthIns1a_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80DHealthIns1a_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(spr80DHealthIns1a_Change);
                FpSpread spr80DHealthIns1a = this._spr80DHealthIns1a;
                if (spr80DHealthIns1a != null)
                {
                    spr80DHealthIns1a.Advance -= value2;
                    spr80DHealthIns1a.MouseDown -= value3;
                    spr80DHealthIns1a.Change -= value4;
                }
                this._spr80DHealthIns1a = value;
                spr80DHealthIns1a = this._spr80DHealthIns1a;
                if (spr80DHealthIns1a != null)
                {
                    spr80DHealthIns1a.Advance += value2;
                    spr80DHealthIns1a.MouseDown += value3;
                    spr80DHealthIns1a.Change += value4;
                }
            }
        }

        /// <summary>
        /// Sheet view kept separately from its grid.
        /// </summary>
        internal virtual SheetView spr80DHealthIns1a_Sheet1
        {
            get
            {
                return this._spr80DHealthIns1a_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1a_Sheet1 = value;
            }
        }

        /// <summary>
        /// Moves the spr80DHealthIns1b_* handlers to the newly assigned grid, or only detaches them
        /// when the value is null.
        /// </summary>
        internal virtual FpSpread spr80DHealthIns1b
        {
            get
            {
                return this._spr80DHealthIns1b;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80DHealthIns1b_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80DHealthIns1b_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(spr80DHealthIns1b_Change);
                FpSpread spr80DHealthIns1b = this._spr80DHealthIns1b;
                if (spr80DHealthIns1b != null)
                {
                    spr80DHealthIns1b.Advance -= value2;
                    spr80DHealthIns1b.MouseDown -= value3;
                    spr80DHealthIns1b.Change -= value4;
                }
                this._spr80DHealthIns1b = value;
                spr80DHealthIns1b = this._spr80DHealthIns1b;
                if (spr80DHealthIns1b != null)
                {
                    spr80DHealthIns1b.Advance += value2;
                    spr80DHealthIns1b.MouseDown += value3;
                    spr80DHealthIns1b.Change += value4;
                }
            }
        }

        /// <summary>
        /// Independent field that the spr80DHealthIns1b setter does not touch.
        /// </summary>
        internal virtual SheetView spr80DHealthIns1b_Sheet1
        {
            get
            {
                return this._spr80DHealthIns1b_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1b_Sheet1 = value;
            }
        }

        /// <summary>
        /// Moves the spr80DHealthIns2b_* handlers using the same detach, store, attach order as the
        /// other grids.
        /// </summary>
        internal virtual FpSpread spr80DHealthIns2b
        {
            get
            {
                return this._spr80DHealthIns2b;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80DHealthIns2b_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80DHealthIns2b_MouseDown);
                ChangeEventHandler value4 = new ChangeEventHandler(spr80DHealthIns2b_Change);
                FpSpread spr80DHealthIns2b = this._spr80DHealthIns2b;
                if (spr80DHealthIns2b != null)
                {
                    spr80DHealthIns2b.Advance -= value2;
                    spr80DHealthIns2b.MouseDown -= value3;
                    spr80DHealthIns2b.Change -= value4;
                }
                this._spr80DHealthIns2b = value;
                spr80DHealthIns2b = this._spr80DHealthIns2b;
                if (spr80DHealthIns2b != null)
                {
                    spr80DHealthIns2b.Advance += value2;
                    spr80DHealthIns2b.MouseDown += value3;
                    spr80DHealthIns2b.Change += value4;
                }
            }
        }

        /// <summary>
        /// Sheet view stored on its own with no handlers.
        /// </summary>
        internal virtual SheetView spr80DHealthIns2b_Sheet1
        {
            get
            {
                return this._spr80DHealthIns2b_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2b_Sheet1 = value;
            }
        }

        /// <summary>
        /// The combo box is stored without wiring, so selection-change events are not subscribed
        /// through this setter.
        /// </summary>
        internal virtual ComboBox cbo80DDBDiseaseName
        {
            get
            {
                return this._cbo80DDBDiseaseName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cbo80DDBDiseaseName = value;
            }
        }

        internal virtual Label Label501
        {
            get
            {
                return this._Label501;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label501 = value;
            }
        }

        /// <summary>
        /// Only Change is moved between grids here. Advance and MouseDown on this grid are not
        /// subscribed by this setter, so those interactions reach no handler through it.
        /// </summary>
        internal virtual FpSpread sprHRACalculation
        {
            get
            {
                return this._sprHRACalculation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate is built per call. Equality by target and method lets the -= below
                // remove the subscription added by an earlier assignment.
                ChangeEventHandler value2 = new ChangeEventHandler(sprHRACalculation_Change);
                FpSpread sprHRACalculation = this._sprHRACalculation;
                if (sprHRACalculation != null)
                {
                    // The Change handler is removed from the outgoing grid before the field is
                    // replaced. Without this step the previous grid would keep invoking
                    // sprHRACalculation_Change.
                    sprHRACalculation.Change -= value2;
                }
                this._sprHRACalculation = value;
                sprHRACalculation = this._sprHRACalculation;
                if (sprHRACalculation != null)
                {
                    // After this, edits on the new grid call sprHRACalculation_Change. A null
                    // assignment skips this and leaves no subscription.
                    sprHRACalculation.Change += value2;
                }
            }
        }

        /// <summary>
        /// Independent sheet view field. It is not kept in step with sprHRACalculation.
        /// </summary>
        internal virtual SheetView sprHRACalculation_Sheet1
        {
            get
            {
                return this._sprHRACalculation_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprHRACalculation_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor with no event wiring.
        /// </summary>
        internal virtual TextBox txt80GG10BAAckNo
        {
            get
            {
                return this._txt80GG10BAAckNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GG10BAAckNo = value;
            }
        }

        internal virtual Label Label502
        {
            get
            {
                return this._Label502;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label502 = value;
            }
        }

        /// <summary>
        /// Stores and returns the text box only. This property computes no total.
        /// </summary>
        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return this._txtTotalLTCGImmblPrprty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalLTCGImmblPrprty = value;
            }
        }

        /// <summary>
        /// Plain accessor. Assigning null is allowed and simply clears the reference.
        /// </summary>
        internal virtual TextBox txtForm10CCEAckno
        {
            get
            {
                return this._txtForm10CCEAckno;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtForm10CCEAckno = value;
            }
        }

        internal virtual Label Label504
        {
            get
            {
                return this._Label504;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label504 = value;
            }
        }

        /// <summary>
        /// Plain text box accessor. Like every setter here it runs under the form's lock, and its
        /// getter reads without it.
        /// </summary>
        internal virtual TextBox txtForm10CCDAckno
        {
            get
            {
                return this._txtForm10CCDAckno;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtForm10CCDAckno = value;
            }
        }
    }
}
