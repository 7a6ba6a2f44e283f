/*
 * Holds this form's input controls, text boxes for income, donation and tax amounts and FarPoint
 * spreadsheets for loss set-off, deductions and tax payments, behind properties so that each
 * control's event handlers follow it when the control is replaced. Each event-carrying setter
 * first detaches the handlers from the control it is about to drop, then stores the new one, then
 * attaches the same handlers to it. Sheet and label properties keep only a reference. Several
 * boxes share one TextChanged handler, so a change in any of them runs the same recalculation code
 * path.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Exposes the interest-income box; assigning it moves the TextChanged subscription to the
        /// new box, and the handler it uses is the dividends-income one, so typing interest runs
        /// that handler.
        /// </summary>
        internal virtual TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }

            // Assigning the same TextBox again detaches and re-attaches the handler, leaving
            // exactly one subscription, not two.
            set
            {
                // Removal later works because two delegates made from the same instance method on
                // the same form compare equal, so this fresh delegate matches the one added
                // earlier.
                EventHandler eventHandler = txtDividendsIncome_TextChanged;
                var withEventsField__txtInterestIncome = _txtInterestIncome;
                // The old box is detached before the field changes; otherwise the dropped box
                // would keep calling into this form after it is no longer the one in use.
                if (withEventsField__txtInterestIncome != null)
                    withEventsField__txtInterestIncome.TextChanged -= eventHandler;
                // From here on the getter returns the new box, even if it is null.
                _txtInterestIncome = value;
                // The local is re-read from the field so the attach step works on the control just
                // stored, not the one just released.
                withEventsField__txtInterestIncome = _txtInterestIncome;
                // A null assignment skips attaching, so clearing the property leaves the form with
                // no subscription on any box.
                if (withEventsField__txtInterestIncome != null)
                    withEventsField__txtInterestIncome.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the dividend box; its TextChanged is routed to the handler named for the 22e
        /// dividend box, so edits here share that handler's work.
        /// </summary>
        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            set
            {
                // The handler name differs from the property name, so renaming either side means
                // checking this binding by hand.
                EventHandler eventHandler = txtDividend22e_TextChanged;
                var withEventsField__txtDividendOthThan22e = _txtDividendOthThan22e;
                if (withEventsField__txtDividendOthThan22e != null)
                    withEventsField__txtDividendOthThan22e.TextChanged -= eventHandler;
                _txtDividendOthThan22e = value;
                withEventsField__txtDividendOthThan22e = _txtDividendOthThan22e;
                if (withEventsField__txtDividendOthThan22e != null)
                    withEventsField__txtDividendOthThan22e.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the other-gross-income box; assigning it moves the TextChanged subscription to
        /// its own handler.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }

            set
            {
                EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
                var withEventsField__txtOtherGrossIncome = _txtOtherGrossIncome;
                if (withEventsField__txtOtherGrossIncome != null)
                    withEventsField__txtOtherGrossIncome.TextChanged -= eventHandler;
                _txtOtherGrossIncome = value;
                withEventsField__txtOtherGrossIncome = _txtOtherGrossIncome;
                if (withEventsField__txtOtherGrossIncome != null)
                    withEventsField__txtOtherGrossIncome.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the current-year set-off grid and keeps its Change handler attached to whichever
        /// grid is assigned.
        /// </summary>
        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            set
            {
                // The FarPoint Change event uses its own delegate type, so the handler must match
                // that signature, not the plain EventHandler shape.
                ChangeEventHandler eventHandler = sprCurrYearSetoff_Change;
                var withEventsField__sprCurrYearSetoff = _sprCurrYearSetoff;
                if (withEventsField__sprCurrYearSetoff != null)
                    withEventsField__sprCurrYearSetoff.Change -= eventHandler;
                _sprCurrYearSetoff = value;
                withEventsField__sprCurrYearSetoff = _sprCurrYearSetoff;
                if (withEventsField__sprCurrYearSetoff != null)
                    withEventsField__sprCurrYearSetoff.Change += eventHandler;
            }
        }

        /// <summary>
        /// Holds the current-year set-off grid's sheet; it is stored as a plain reference with no
        /// handlers, so it does not follow a grid swap by itself and must be assigned with the
        /// grid.
        /// </summary>
        internal virtual SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the brought-forward set-off grid; the setter swaps its Change subscription in
        /// the same detach, store, attach order.
        /// </summary>
        internal virtual FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            set
            {
                ChangeEventHandler eventHandler = sprSetoffBfLosses_Change;
                var withEventsField__sprSetoffBfLosses = _sprSetoffBfLosses;
                if (withEventsField__sprSetoffBfLosses != null)
                    withEventsField__sprSetoffBfLosses.Change -= eventHandler;
                _sprSetoffBfLosses = value;
                withEventsField__sprSetoffBfLosses = _sprSetoffBfLosses;
                if (withEventsField__sprSetoffBfLosses != null)
                    withEventsField__sprSetoffBfLosses.Change += eventHandler;
            }
        }

        /// <summary>
        /// Sheet reference for the brought-forward set-off grid, held with no event wiring.
        /// </summary>
        internal virtual SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the total-deduction box with no handler, so changing its text starts no
        /// recalculation from this property.
        /// </summary>
        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }

            set
            {
                _txtTotalDeduction = value;
            }
        }

        /// <summary>
        /// Exposes the brought-forward and carried-forward losses grid; its Change handler is moved
        /// across on each assignment.
        /// </summary>
        internal virtual FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }

            set
            {
                ChangeEventHandler eventHandler = sprBfCfLosses_Change;
                var withEventsField__sprBfCfLosses = _sprBfCfLosses;
                if (withEventsField__sprBfCfLosses != null)
                    withEventsField__sprBfCfLosses.Change -= eventHandler;
                _sprBfCfLosses = value;
                withEventsField__sprBfCfLosses = _sprBfCfLosses;
                if (withEventsField__sprBfCfLosses != null)
                    withEventsField__sprBfCfLosses.Change += eventHandler;
            }
        }

        /// <summary>
        /// Sheet reference for the losses grid; assigning it touches no events.
        /// </summary>
        internal virtual SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }

            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the 80GB grid; the setter manages four subscriptions together, Advance,
        /// MouseDown, Change and EditChange.
        /// </summary>
        internal virtual FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            set
            {
                // All four delegates are built before the old grid is touched, so the same
                // instances serve both removal and addition.
                AdvanceEventHandler eventHandler = spr80GB_Advance;
                MouseEventHandler eventHandler1 = spr80GB_MouseDown;
                ChangeEventHandler eventHandler2 = spr80GB_Change;
                EditorNotifyEventHandler eventHandler3 = spr80GB_EditChange;
                var withEventsField__spr80GB = _spr80GB;
                // The four removals sit in one null check, so a null old grid skips all of them
                // and a non-null one loses all four.
                if (withEventsField__spr80GB != null)
                {
                    withEventsField__spr80GB.Advance -= eventHandler;
                    ((Control)withEventsField__spr80GB).MouseDown -= eventHandler1;
                    withEventsField__spr80GB.Change -= eventHandler2;
                    withEventsField__spr80GB.EditChange -= eventHandler3;
                }

                // With the old grid detached and the new one stored, a grid swapped in mid-session
                // takes on all four handlers at once.
                _spr80GB = value;
                withEventsField__spr80GB = _spr80GB;
                if (withEventsField__spr80GB != null)
                {
                    withEventsField__spr80GB.Advance += eventHandler;
                    ((Control)withEventsField__spr80GB).MouseDown += eventHandler1;
                    withEventsField__spr80GB.Change += eventHandler2;
                    withEventsField__spr80GB.EditChange += eventHandler3;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the 80GB grid, stored without wiring.
        /// </summary>
        internal virtual SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the 80GA grid; it adds a CellClick handler to the set used by the 80GB grid,
        /// five subscriptions in all.
        /// </summary>
        internal virtual FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            set
            {
                AdvanceEventHandler eventHandler = spr80GA_Advance;
                // CellClick is subscribed only on this grid among those shown, so cell-click logic
                // here has no counterpart on the 80GB, 80GC or 80GD grids.
                CellClickEventHandler eventHandler1 = spr80GA_CellClick;
                MouseEventHandler eventHandler2 = spr80GA_MouseDown;
                ChangeEventHandler eventHandler3 = spr80GA_Change;
                EditorNotifyEventHandler eventHandler4 = spr80GA_EditChange;
                var withEventsField__spr80GA = _spr80GA;
                if (withEventsField__spr80GA != null)
                {
                    withEventsField__spr80GA.Advance -= eventHandler;
                    withEventsField__spr80GA.CellClick -= eventHandler1;
                    ((Control)withEventsField__spr80GA).MouseDown -= eventHandler2;
                    withEventsField__spr80GA.Change -= eventHandler3;
                    withEventsField__spr80GA.EditChange -= eventHandler4;
                }

                // Detach and attach mirror each other event for event; adding a new event means
                // editing both blocks, or the old grid keeps it or the new one never gets it.
                _spr80GA = value;
                withEventsField__spr80GA = _spr80GA;
                if (withEventsField__spr80GA != null)
                {
                    withEventsField__spr80GA.Advance += eventHandler;
                    withEventsField__spr80GA.CellClick += eventHandler1;
                    ((Control)withEventsField__spr80GA).MouseDown += eventHandler2;
                    withEventsField__spr80GA.Change += eventHandler3;
                    withEventsField__spr80GA.EditChange += eventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the 80GA grid, with no event wiring.
        /// </summary>
        internal virtual SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label reference; assigning it changes nothing but the stored control.
        /// </summary>
        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }

            set
            {
                _Label185 = value;
            }
        }

        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }

            set
            {
                _Label184 = value;
            }
        }

        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }

            set
            {
                _Label183 = value;
            }
        }

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            set
            {
                _Label182 = value;
            }
        }

        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            set
            {
                _Label181 = value;
            }
        }

        /// <summary>
        /// Exposes the 80GD grid; besides Advance, MouseDown, Change and EditChange it hooks Paint,
        /// so its handler runs whenever the grid repaints.
        /// </summary>
        internal virtual FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            set
            {
                AdvanceEventHandler eventHandler = spr80GD_Advance;
                // Paint is taken from Control through the casts below, as MouseDown is.
                PaintEventHandler eventHandler1 = spr80GD_Paint;
                MouseEventHandler eventHandler2 = spr80GD_MouseDown;
                ChangeEventHandler eventHandler3 = spr80GD_Change;
                EditorNotifyEventHandler eventHandler4 = spr80GD_EditChange;
                var withEventsField__spr80GD = _spr80GD;
                if (withEventsField__spr80GD != null)
                {
                    // Five removals here match the five additions below one for one, so a swap
                    // never leaves a handler attached twice.
                    withEventsField__spr80GD.Advance -= eventHandler;
                    ((Control)withEventsField__spr80GD).Paint -= eventHandler1;
                    ((Control)withEventsField__spr80GD).MouseDown -= eventHandler2;
                    withEventsField__spr80GD.Change -= eventHandler3;
                    withEventsField__spr80GD.EditChange -= eventHandler4;
                }

                _spr80GD = value;
                withEventsField__spr80GD = _spr80GD;
                if (withEventsField__spr80GD != null)
                {
                    withEventsField__spr80GD.Advance += eventHandler;
                    ((Control)withEventsField__spr80GD).Paint += eventHandler1;
                    ((Control)withEventsField__spr80GD).MouseDown += eventHandler2;
                    withEventsField__spr80GD.Change += eventHandler3;
                    withEventsField__spr80GD.EditChange += eventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the 80GD grid, stored without wiring.
        /// </summary>
        internal virtual SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the 80GC grid with the same five subscriptions, Paint included, as the 80GD
        /// grid, each bound to its own handler.
        /// </summary>
        internal virtual FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            set
            {
                AdvanceEventHandler eventHandler = spr80GC_Advance;
                PaintEventHandler eventHandler1 = spr80GC_Paint;
                MouseEventHandler eventHandler2 = spr80GC_MouseDown;
                ChangeEventHandler eventHandler3 = spr80GC_Change;
                EditorNotifyEventHandler eventHandler4 = spr80GC_EditChange;
                var withEventsField__spr80GC = _spr80GC;
                if (withEventsField__spr80GC != null)
                {
                    withEventsField__spr80GC.Advance -= eventHandler;
                    ((Control)withEventsField__spr80GC).Paint -= eventHandler1;
                    ((Control)withEventsField__spr80GC).MouseDown -= eventHandler2;
                    withEventsField__spr80GC.Change -= eventHandler3;
                    withEventsField__spr80GC.EditChange -= eventHandler4;
                }

                // The stored grid replaces the old one only after all five handlers are removed
                // from it.
                _spr80GC = value;
                withEventsField__spr80GC = _spr80GC;
                if (withEventsField__spr80GC != null)
                {
                    withEventsField__spr80GC.Advance += eventHandler;
                    ((Control)withEventsField__spr80GC).Paint += eventHandler1;
                    ((Control)withEventsField__spr80GC).MouseDown += eventHandler2;
                    withEventsField__spr80GC.Change += eventHandler3;
                    withEventsField__spr80GC.EditChange += eventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the 80GC grid, with no event wiring.
        /// </summary>
        internal virtual SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the total-donations box; its TextChanged is routed to its own handler, so a
        /// computed total written here also runs that handler.
        /// </summary>
        internal virtual TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }

            set
            {
                EventHandler eventHandler = txtTotalDonations_TextChanged;
                var withEventsField__txtTotalDonations = _txtTotalDonations;
                if (withEventsField__txtTotalDonations != null)
                    withEventsField__txtTotalDonations.TextChanged -= eventHandler;
                _txtTotalDonations = value;
                withEventsField__txtTotalDonations = _txtTotalDonations;
                if (withEventsField__txtTotalDonations != null)
                    withEventsField__txtTotalDonations.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes donation box D; like boxes B and C it is bound to the box-A handler.
        /// </summary>
        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            set
            {
                // Sharing one handler means an edit in any of boxes A to D runs identical code;
                // for example typing in D and then in B calls the same method twice.
                EventHandler eventHandler = txtAmtDonationA_TextChanged;
                var withEventsField__txtAmtDonationD = _txtAmtDonationD;
                if (withEventsField__txtAmtDonationD != null)
                    withEventsField__txtAmtDonationD.TextChanged -= eventHandler;
                _txtAmtDonationD = value;
                withEventsField__txtAmtDonationD = _txtAmtDonationD;
                if (withEventsField__txtAmtDonationD != null)
                    withEventsField__txtAmtDonationD.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes donation box C, wired to the box-A handler.
        /// </summary>
        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            set
            {
                EventHandler eventHandler = txtAmtDonationA_TextChanged;
                var withEventsField__txtAmtDonationC = _txtAmtDonationC;
                if (withEventsField__txtAmtDonationC != null)
                    withEventsField__txtAmtDonationC.TextChanged -= eventHandler;
                _txtAmtDonationC = value;
                withEventsField__txtAmtDonationC = _txtAmtDonationC;
                if (withEventsField__txtAmtDonationC != null)
                    withEventsField__txtAmtDonationC.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes donation box B, wired to the box-A handler.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            set
            {
                EventHandler eventHandler = txtAmtDonationA_TextChanged;
                var withEventsField__txtAmtDonationB = _txtAmtDonationB;
                if (withEventsField__txtAmtDonationB != null)
                    withEventsField__txtAmtDonationB.TextChanged -= eventHandler;
                _txtAmtDonationB = value;
                withEventsField__txtAmtDonationB = _txtAmtDonationB;
                if (withEventsField__txtAmtDonationB != null)
                    withEventsField__txtAmtDonationB.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes donation box A; its own handler is the one the other three donation boxes reuse.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            set
            {
                EventHandler eventHandler = txtAmtDonationA_TextChanged;
                var withEventsField__txtAmtDonationA = _txtAmtDonationA;
                if (withEventsField__txtAmtDonationA != null)
                    withEventsField__txtAmtDonationA.TextChanged -= eventHandler;
                _txtAmtDonationA = value;
                withEventsField__txtAmtDonationA = _txtAmtDonationA;
                if (withEventsField__txtAmtDonationA != null)
                    withEventsField__txtAmtDonationA.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the minor-income grid; only Advance and MouseDown are subscribed, so cell edits
        /// raise no Change handler from this property.
        /// </summary>
        internal virtual FpSpread sprMinorIncome
        {
            get
            {
                return _sprMinorIncome;
            }

            set
            {
                AdvanceEventHandler eventHandler = sprMinorIncome_Advance;
                MouseEventHandler eventHandler1 = sprMinorIncome_MouseDown;
                var withEventsField__sprMinorIncome = _sprMinorIncome;
                if (withEventsField__sprMinorIncome != null)
                {
                    withEventsField__sprMinorIncome.Advance -= eventHandler;
                    ((Control)withEventsField__sprMinorIncome).MouseDown -= eventHandler1;
                }

                // Storing after the detach step keeps the old grid from holding either handler
                // once it is replaced.
                _sprMinorIncome = value;
                withEventsField__sprMinorIncome = _sprMinorIncome;
                if (withEventsField__sprMinorIncome != null)
                {
                    withEventsField__sprMinorIncome.Advance += eventHandler;
                    ((Control)withEventsField__sprMinorIncome).MouseDown += eventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the minor-income grid, with no event wiring.
        /// </summary>
        internal virtual SheetView sprMinorIncome_Sheet1
        {
            get
            {
                return _sprMinorIncome_Sheet1;
            }

            set
            {
                _sprMinorIncome_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label reference with no events.
        /// </summary>
        internal virtual Label Label194
        {
            get
            {
                return _Label194;
            }

            set
            {
                _Label194 = value;
            }
        }

        internal virtual Label Label193
        {
            get
            {
                return _Label193;
            }

            set
            {
                _Label193 = value;
            }
        }

        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }

            set
            {
                _Label186 = value;
            }
        }

        /// <summary>
        /// Exposes the other-exempt-income box; its TextChanged goes to the gross-agriculture
        /// handler.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }

            set
            {
                // Binding to the gross-agriculture handler makes this box feed the same code as
                // the interest-exempt and gross-agriculture boxes.
                EventHandler eventHandler = txtGrossAgri_TextChanged;
                var withEventsField__txtOtherExemptIncome = _txtOtherExemptIncome;
                if (withEventsField__txtOtherExemptIncome != null)
                    withEventsField__txtOtherExemptIncome.TextChanged -= eventHandler;
                _txtOtherExemptIncome = value;
                withEventsField__txtOtherExemptIncome = _txtOtherExemptIncome;
                if (withEventsField__txtOtherExemptIncome != null)
                    withEventsField__txtOtherExemptIncome.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the gross-agriculture box, whose handler is also the one the other two
        /// exempt-income boxes use.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }

            set
            {
                // Both delegates come from the same method, so each removal below matches an
                // addition made by an earlier assignment.
                EventHandler eventHandler = txtGrossAgri_TextChanged;
                EventHandler eventHandler1 = txtGrossAgri_TextChanged;
                var withEventsField__txtGrossAgri = _txtGrossAgri;
                if (withEventsField__txtGrossAgri != null)
                {
                    withEventsField__txtGrossAgri.TextChanged -= eventHandler;
                    withEventsField__txtGrossAgri.TextChanged -= eventHandler1;
                }

                _txtGrossAgri = value;
                withEventsField__txtGrossAgri = _txtGrossAgri;
                if (withEventsField__txtGrossAgri != null)
                {
                    withEventsField__txtGrossAgri.TextChanged += eventHandler;
                    withEventsField__txtGrossAgri.TextChanged += eventHandler1;
                }
            }
        }

        /// <summary>
        /// Exposes the interest-exempt box; it shares the gross-agriculture TextChanged handler.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }

            set
            {
                EventHandler eventHandler = txtGrossAgri_TextChanged;
                var withEventsField__txtInterestExmptIncome = _txtInterestExmptIncome;
                if (withEventsField__txtInterestExmptIncome != null)
                    withEventsField__txtInterestExmptIncome.TextChanged -= eventHandler;
                _txtInterestExmptIncome = value;
                withEventsField__txtInterestExmptIncome = _txtInterestExmptIncome;
                if (withEventsField__txtInterestExmptIncome != null)
                    withEventsField__txtInterestExmptIncome.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Exposes the TDS grid; its setter manages Advance, Change, MouseDown, Enter and Leave, so
        /// focus moving into or out of the grid calls handlers too.
        /// </summary>
        internal virtual FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }

            set
            {
                AdvanceEventHandler eventHandler = sprTDS16_Advance;
                ChangeEventHandler eventHandler1 = sprTDS16_Change;
                MouseEventHandler eventHandler2 = sprTDS16_MouseDown;
                // Enter and Leave use the plain EventHandler shape because they come from Control,
                // reached through the casts below.
                EventHandler eventHandler3 = sprTDS16_Enter;
                EventHandler eventHandler4 = sprTDS16_Leave;
                var withEventsField__sprTDS16 = _sprTDS16;
                if (withEventsField__sprTDS16 != null)
                {
                    withEventsField__sprTDS16.Advance -= eventHandler;
                    withEventsField__sprTDS16.Change -= eventHandler1;
                    ((Control)withEventsField__sprTDS16).MouseDown -= eventHandler2;
                    ((Control)withEventsField__sprTDS16).Enter -= eventHandler3;
                    ((Control)withEventsField__sprTDS16).Leave -= eventHandler4;
                }

                // All five handlers were removed from the old grid before this store, so focus
                // events on it no longer reach the form.
                _sprTDS16 = value;
                withEventsField__sprTDS16 = _sprTDS16;
                if (withEventsField__sprTDS16 != null)
                {
                    withEventsField__sprTDS16.Advance += eventHandler;
                    withEventsField__sprTDS16.Change += eventHandler1;
                    ((Control)withEventsField__sprTDS16).MouseDown += eventHandler2;
                    ((Control)withEventsField__sprTDS16).Enter += eventHandler3;
                    ((Control)withEventsField__sprTDS16).Leave += eventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the TDS grid, stored without wiring.
        /// </summary>
        internal virtual SheetView sprTDS16_Sheet1
        {
            get
            {
                return _sprTDS16_Sheet1;
            }

            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the advance-tax grid; it keeps Advance, Change and MouseDown attached to
        /// whichever grid is assigned.
        /// </summary>
        internal virtual FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

            set
            {
                AdvanceEventHandler eventHandler = sprAdvanceTax_Advance;
                ChangeEventHandler eventHandler1 = sprAdvanceTax_Change;
                MouseEventHandler eventHandler2 = sprAdvanceTax_MouseDown;
                var withEventsField__sprAdvanceTax = _sprAdvanceTax;
                if (withEventsField__sprAdvanceTax != null)
                {
                    withEventsField__sprAdvanceTax.Advance -= eventHandler;
                    withEventsField__sprAdvanceTax.Change -= eventHandler1;
                    ((Control)withEventsField__sprAdvanceTax).MouseDown -= eventHandler2;
                }

                // The new grid is stored between the detach and attach blocks; doing the steps in
                // another order would leave one grid with handlers wrongly attached or removed.
                _sprAdvanceTax = value;
                withEventsField__sprAdvanceTax = _sprAdvanceTax;
                if (withEventsField__sprAdvanceTax != null)
                {
                    withEventsField__sprAdvanceTax.Advance += eventHandler;
                    withEventsField__sprAdvanceTax.Change += eventHandler1;
                    ((Control)withEventsField__sprAdvanceTax).MouseDown += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the advance-tax grid, with no event wiring.
        /// </summary>
        internal virtual SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }

            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        /// <summary>
        /// Exposes the TDS total box; its TextChanged handler runs when the box's text changes,
        /// including when it is set from code.
        /// </summary>
        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }

            set
            {
                EventHandler eventHandler = txtTotalTDS16_TextChanged;
                var withEventsField__txtTotalTDS16 = _txtTotalTDS16;
                if (withEventsField__txtTotalTDS16 != null)
                    withEventsField__txtTotalTDS16.TextChanged -= eventHandler;
                _txtTotalTDS16 = value;
                withEventsField__txtTotalTDS16 = _txtTotalTDS16;
                if (withEventsField__txtTotalTDS16 != null)
                    withEventsField__txtTotalTDS16.TextChanged += eventHandler;
            }
        }

        /// <summary>
        /// Plain label reference; assigning it attaches no events.
        /// </summary>
        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }

            set
            {
                _Label195 = value;
            }
        }
    }
}
