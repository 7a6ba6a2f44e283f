/*
 * Exposes the form's text boxes, FarPoint spreadsheets, sheet views and labels as properties whose
 * setters keep event subscriptions matched to whichever control is currently stored. For an
 * event-bearing control, the setter unhooks the handlers from the control it holds, stores the new
 * value, and then hooks the same handlers to that value if it is not null. Replacing a control
 * therefore moves its wiring rather than leaving the old instance firing into the form. Sheet
 * views, labels and a few text boxes only store the value. Several text boxes share one
 * TextChanged handler, so an edit in any of them runs the same routine. Every setter is marked
 * Synchronized, so assignments on one form instance never overlap.
 */
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Interest income is wired to the dividends handler rather than to a handler of its own,
        /// so an edit here runs the same routine as a dividends edit.
        /// </summary>
        internal virtual TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }
            // On an instance member, Synchronized makes the runtime lock on the form object for
            // the whole setter, so the unhook, store and hook steps of one assignment cannot
            // interleave with another assignment to a property of this form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unhooking first matters: without it, a control being replaced would keep raising
                // TextChanged into this form. The null check covers the first assignment, when
                // nothing is stored yet.
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                // The field is stored between the two steps, so the unhook acts on the outgoing
                // control and the hook acts on the incoming one. Assigning the same control again
                // removes and re-adds the handler, which leaves exactly one subscription from this
                // property.
                _txtInterestIncome = value;
                // Assigning null leaves the field empty with no handler attached, which cleanly
                // detaches the control from the form.
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// The non-22e dividend box shares the 22e dividend handler, so edits to either box run
        /// that one routine.
        /// </summary>
        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= txtDividend22e_TextChanged;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += txtDividend22e_TextChanged;
                }
            }
        }

        /// <summary>
        /// Wires the other-gross-income box to its own TextChanged handler, using the same
        /// unhook-store-hook order as the other properties.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// The current-year set-off grid subscribes only to Change. Moving between cells or editing
        /// inside a cell does not reach the form through this property.
        /// </summary>
        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= sprCurrYearSetoff_Change;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += sprCurrYearSetoff_Change;
                }
            }
        }

        /// <summary>
        /// Holds the sheet of the current-year set-off grid without subscribing to anything. Events
        /// come only through the grid property, so replacing the sheet leaves the handlers
        /// unchanged.
        /// </summary>
        internal virtual SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        /// <summary>
        /// The brought-forward set-off grid, like the current-year grid, listens only for Change,
        /// with its own handler.
        /// </summary>
        internal virtual FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= sprSetoffBfLosses_Change;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += sprSetoffBfLosses_Change;
                }
            }
        }

        /// <summary>
        /// Plain storage for the brought-forward set-off sheet; it has no event wiring.
        /// </summary>
        internal virtual SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Total deduction is stored without any TextChanged subscription, so its text changes
        /// trigger nothing through this property.
        /// </summary>
        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction = value;
            }
        }

        /// <summary>
        /// The brought-forward/carried-forward losses grid reacts only to Change, with its own
        /// handler.
        /// </summary>
        internal virtual FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= sprBfCfLosses_Change;
                }

                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += sprBfCfLosses_Change;
                }
            }
        }

        /// <summary>
        /// Plain storage for the losses sheet; events come through the grid property.
        /// </summary>
        internal virtual SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// The 80GB grid gets four handlers: Advance, MouseDown, Change and EditChange. The remove
        /// block and the add block list the same four, so a swap moves all of them. Adding an event
        /// to one block and not the other would leave a stale or duplicate subscription after the
        /// control is replaced.
        /// </summary>
        internal virtual FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GB != null)
                {
                    // Removing a handler that is not attached does nothing, so this block does not
                    // depend on which handlers the old control actually had.
                    _spr80GB.Advance -= spr80GB_Advance;
                    _spr80GB.MouseDown -= spr80GB_MouseDown;
                    _spr80GB.Change -= spr80GB_Change;
                    _spr80GB.EditChange -= spr80GB_EditChange;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += spr80GB_Advance;
                    _spr80GB.MouseDown += spr80GB_MouseDown;
                    _spr80GB.Change += spr80GB_Change;
                    _spr80GB.EditChange += spr80GB_EditChange;
                }
            }
        }

        internal virtual SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        /// <summary>
        /// The 80GA grid has the widest wiring of the donation grids. Besides Advance, MouseDown,
        /// Change and EditChange, it also subscribes to CellClick, which the 80GB, 80GC and 80GD
        /// grids do not.
        /// </summary>
        internal virtual FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= spr80GA_Advance;
                    // CellClick is removed here and added below in the same position, keeping the
                    // two lists paired.
                    _spr80GA.CellClick -= spr80GA_CellClick;
                    _spr80GA.MouseDown -= spr80GA_MouseDown;
                    _spr80GA.Change -= spr80GA_Change;
                    _spr80GA.EditChange -= spr80GA_EditChange;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += spr80GA_Advance;
                    _spr80GA.CellClick += spr80GA_CellClick;
                    _spr80GA.MouseDown += spr80GA_MouseDown;
                    _spr80GA.Change += spr80GA_Change;
                    _spr80GA.EditChange += spr80GA_EditChange;
                }
            }
        }

        /// <summary>
        /// Plain storage for the 80GA sheet; cell events are handled through the grid property.
        /// </summary>
        internal virtual SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label properties below only store the control and never subscribe to events.
        /// </summary>
        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        /// <summary>
        /// The 80GD grid adds a Paint subscription to the usual Advance, MouseDown, Change and
        /// EditChange, so its handler runs each time the control redraws, not only on user input.
        /// </summary>
        internal virtual FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= spr80GD_Advance;
                    // Paint is unhooked alongside the input events, so a replaced 80GD grid stops
                    // running the paint handler as well.
                    _spr80GD.Paint -= spr80GD_Paint;
                    _spr80GD.MouseDown -= spr80GD_MouseDown;
                    _spr80GD.Change -= spr80GD_Change;
                    _spr80GD.EditChange -= spr80GD_EditChange;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += spr80GD_Advance;
                    _spr80GD.Paint += spr80GD_Paint;
                    _spr80GD.MouseDown += spr80GD_MouseDown;
                    _spr80GD.Change += spr80GD_Change;
                    _spr80GD.EditChange += spr80GD_EditChange;
                }
            }
        }

        /// <summary>
        /// Plain storage for the 80GD sheet; no events are attached here.
        /// </summary>
        internal virtual SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        /// <summary>
        /// The 80GC grid has the same five subscriptions as 80GD, including Paint, each bound to
        /// its own 80GC handler.
        /// </summary>
        internal virtual FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= spr80GC_Advance;
                    _spr80GC.Paint -= spr80GC_Paint;
                    _spr80GC.MouseDown -= spr80GC_MouseDown;
                    _spr80GC.Change -= spr80GC_Change;
                    _spr80GC.EditChange -= spr80GC_EditChange;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += spr80GC_Advance;
                    _spr80GC.Paint += spr80GC_Paint;
                    _spr80GC.MouseDown += spr80GC_MouseDown;
                    _spr80GC.Change += spr80GC_Change;
                    _spr80GC.EditChange += spr80GC_EditChange;
                }
            }
        }

        /// <summary>
        /// Plain storage for the 80GC sheet; no events are attached here.
        /// </summary>
        internal virtual SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Total donations has its own TextChanged handler, separate from the handler shared by the
        /// four per-category donation amount boxes.
        /// </summary>
        internal virtual TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged -= txtTotalDonations_TextChanged;
                }

                _txtTotalDonations = value;
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged += txtTotalDonations_TextChanged;
                }
            }
        }

        /// <summary>
        /// Donation amount D is bound to the handler named after box A. Boxes A, B, C and D all run
        /// that one routine, so an edit in any of them can be handled together.
        /// </summary>
        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= txtAmtDonationA_TextChanged;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        /// <summary>
        /// Donation amount C shares the box-A handler, as D does.
        /// </summary>
        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= txtAmtDonationA_TextChanged;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        /// <summary>
        /// Donation amount B shares the box-A handler, as C and D do.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= txtAmtDonationA_TextChanged;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        /// <summary>
        /// Box A hooks its own handler, completing the group of four text boxes that run the same
        /// TextChanged routine.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= txtAmtDonationA_TextChanged;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        /// <summary>
        /// The minor-income grid subscribes only to Advance and MouseDown. It has no Change or
        /// EditChange handler, so cell edits in it raise nothing in the form through this property.
        /// </summary>
        internal virtual FpSpread sprMinorIncome
        {
            get
            {
                return _sprMinorIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= sprMinorIncome_Advance;
                    _sprMinorIncome.MouseDown -= sprMinorIncome_MouseDown;
                }

                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += sprMinorIncome_Advance;
                    _sprMinorIncome.MouseDown += sprMinorIncome_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain storage for the minor-income sheet; no events are attached here.
        /// </summary>
        internal virtual SheetView sprMinorIncome_Sheet1
        {
            get
            {
                return _sprMinorIncome_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMinorIncome_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label storage with no event wiring, as for the other labels.
        /// </summary>
        internal virtual Label Label194
        {
            get
            {
                return _Label194;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label193 = value;
            }
        }

        /// <summary>
        /// Stores this label only.
        /// </summary>
        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label186 = value;
            }
        }

        /// <summary>
        /// Other exempt income shares the gross agricultural income handler, so its edits run the
        /// same routine as that box.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        /// <summary>
        /// The gross agricultural income handler is attached here and also from the
        /// other-exempt-income and exempt-interest boxes, so this one routine serves all three.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        /// <summary>
        /// Exempt interest income also uses the gross agricultural income handler, making it the
        /// third box that runs that routine.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        /// <summary>
        /// The TDS16 grid subscribes to Enter and Leave in addition to Advance, Change and
        /// MouseDown, so its handlers also run when keyboard focus moves into or out of the grid.
        /// The remove and add blocks list the same five events, in the same order.
        /// </summary>
        internal virtual FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= sprTDS16_Advance;
                    _sprTDS16.Change -= sprTDS16_Change;
                    _sprTDS16.MouseDown -= sprTDS16_MouseDown;
                    // Focus handlers are unhooked together with the input handlers, so a replaced
                    // grid stops running sprTDS16_Enter and sprTDS16_Leave as well.
                    _sprTDS16.Enter -= sprTDS16_Enter;
                    _sprTDS16.Leave -= sprTDS16_Leave;
                }

                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += sprTDS16_Advance;
                    _sprTDS16.Change += sprTDS16_Change;
                    _sprTDS16.MouseDown += sprTDS16_MouseDown;
                    _sprTDS16.Enter += sprTDS16_Enter;
                    _sprTDS16.Leave += sprTDS16_Leave;
                }
            }
        }

        /// <summary>
        /// Plain storage for the TDS16 sheet; focus and change events arrive through the grid
        /// property.
        /// </summary>
        internal virtual SheetView sprTDS16_Sheet1
        {
            get
            {
                return _sprTDS16_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }

        /// <summary>
        /// The advance-tax grid subscribes to Advance, Change and MouseDown, with no EditChange,
        /// Paint or focus handlers.
        /// </summary>
        internal virtual FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change -= sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown -= sprAdvanceTax_MouseDown;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change += sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown += sprAdvanceTax_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain storage for the advance-tax sheet; no events are attached here.
        /// </summary>
        internal virtual SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        /// <summary>
        /// The TDS16 total box has its own TextChanged handler, so a change to the total shown here
        /// can trigger further work in the form.
        /// </summary>
        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged -= txtTotalTDS16_TextChanged;
                }

                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged += txtTotalTDS16_TextChanged;
                }
            }
        }

        /// <summary>
        /// Last label property; it only stores the control.
        /// </summary>
        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }
    }
}
