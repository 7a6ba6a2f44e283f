/*
 * Declares part of a Windows Forms window's control members: labels, text boxes, a combo box, and
 * FarPoint spreadsheets with their sheet views. Each control is exposed as an overridable property
 * over a backing field. Plain properties only store and return the control. Properties for
 * controls that raise events use their setter to move the form's handlers from the previously
 * stored control to the new one, so events follow whichever instance the field holds. Setters are
 * marked Synchronized, so assignments on one form instance lock on that instance and run one at a
 * time, while getters take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        /// <summary>
        /// Label setters only store the reference and wire no events, so replacing a label needs no
        /// detaching here.
        /// </summary>
        internal virtual Label Label275 { get => _Label275; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label275 = value; }

        internal virtual Label Label276 { get => _Label276; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label276 = value; }

        internal virtual Label Label277 { get => _Label277; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label277 = value; }

        internal virtual Label Label278 { get => _Label278; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label278 = value; }

        internal virtual Label Label283 { get => _Label283; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label283 = value; }

        internal virtual Label Label288 { get => _Label288; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label288 = value; }

        internal virtual Label Label290 { get => _Label290; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label290 = value; }

        internal virtual Label Label291 { get => _Label291; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label291 = value; }

        internal virtual Label Label292 { get => _Label292; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label292 = value; }

        /// <summary>
        /// No handler is attached in this setter, so edits to this box raise nothing that this
        /// class wires.
        /// </summary>
        internal virtual TextBox txtScheduleAL { get => _txtScheduleAL; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtScheduleAL = value; }

        internal virtual Label Label296 { get => _Label296; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label296 = value; }

        /// <summary>
        /// Replacing the spreadsheet moves four subscriptions (Enter, Leave, Advance, MouseDown)
        /// from the old instance to the new one.
        /// </summary>
        internal virtual FpSpread sprImmovableAsset
        {
            get => _sprImmovableAsset;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are created before the old control is touched. Removal matches
                // delegates by method and target, so these fresh delegates still detach the ones
                // an earlier assignment added.
                EventHandler value2 = sprImmovableAsset_Enter;
                EventHandler value3 = sprImmovableAsset_Leave;
                AdvanceEventHandler value4 = sprImmovableAsset_Advance;
                MouseEventHandler value5 = sprImmovableAsset_MouseDown;
                // Reading the field into a local means the null check and every unsubscribe act on
                // the same old instance.
                FpSpread fpSpread = _sprImmovableAsset;
                if (fpSpread != null)
                {
                    // The old spreadsheet is unsubscribed before the field is overwritten. Without
                    // this, a discarded control would keep calling into this form's handlers.
                    fpSpread.Enter -= value2;
                    fpSpread.Leave -= value3;
                    fpSpread.Advance -= value4;
                    fpSpread.MouseDown -= value5;
                }

                // Example: assigning the same spreadsheet twice subscribes it once on the first
                // pass. On the second pass the remove runs before the add, so exactly one
                // subscription of each handler remains.
                _sprImmovableAsset = value;
                fpSpread = _sprImmovableAsset;
                // Assigning null detaches the old instance, attaches nothing and leaves the field
                // null.
                if (fpSpread != null)
                {
                    fpSpread.Enter += value2;
                    fpSpread.Leave += value3;
                    fpSpread.Advance += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// Sheet view properties wire no events; the handlers above are attached to the spreadsheet
        /// control, not to its sheet.
        /// </summary>
        internal virtual SheetView sprImmovableAsset_Sheet1 { get => _sprImmovableAsset_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprImmovableAsset_Sheet1 = value; }

        /// <summary>
        /// This spreadsheet's setter wires no handlers, so any events subscribed to it elsewhere
        /// are not moved when the control is replaced.
        /// </summary>
        internal virtual FpSpread sprSchAL17 { get => _sprSchAL17; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprSchAL17 = value; }

        internal virtual SheetView sprSchAL17_Sheet1 { get => _sprSchAL17_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprSchAL17_Sheet1 = value; }

        internal virtual Label Label300 { get => _Label300; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label300 = value; }

        internal virtual Label Label301 { get => _Label301; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label301 = value; }

        /// <summary>
        /// TextChanged on this box is routed to the method txtInt234A_TextChanged, not to a method
        /// named after this box, so editing it runs that handler.
        /// </summary>
        internal virtual TextBox txtInt234F
        {
            get => _txtInt234F;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234F;
                if (textBox != null)
                {
                    // Removing before reassigning keeps at most one subscription of the handler on
                    // whichever box the field holds.
                    textBox.TextChanged -= value2;
                }

                _txtInt234F = value;
                textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain storage: the set-off spreadsheet and its sheet view get no event wiring in this
        /// part of the class.
        /// </summary>
        internal virtual FpSpread sprSetOffCY { get => _sprSetOffCY; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprSetOffCY = value; }

        internal virtual SheetView sprSetOffCY_Sheet1 { get => _sprSetOffCY_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprSetOffCY_Sheet1 = value; }

        internal virtual Label Label299 { get => _Label299; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label299 = value; }

        /// <summary>
        /// Only MouseDown and Advance are moved here; unlike the immovable-asset spreadsheet, Enter
        /// and Leave are not wired for this control.
        /// </summary>
        internal virtual FpSpread sprBankForeign
        {
            get => _sprBankForeign;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprBankForeign_MouseDown;
                AdvanceEventHandler value3 = sprBankForeign_Advance;
                FpSpread fpSpread = _sprBankForeign;
                if (fpSpread != null)
                {
                    // The old instance loses both handlers before the field changes, so a replaced
                    // spreadsheet stops raising them into this form.
                    fpSpread.MouseDown -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprBankForeign = value;
                fpSpread = _sprBankForeign;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual SheetView sprBankForeign_Sheet1 { get => _sprBankForeign_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprBankForeign_Sheet1 = value; }

        /// <summary>
        /// Zip code and identity number boxes wire no TextChanged handler, so typing in them
        /// triggers nothing wired in this class.
        /// </summary>
        internal virtual TextBox txtZipCode { get => _txtZipCode; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtZipCode = value; }

        internal virtual Label Label302 { get => _Label302; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label302 = value; }

        internal virtual TextBox txtAadharId { get => _txtAadharId; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtAadharId = value; }

        internal virtual Label Label303 { get => _Label303; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label303 = value; }

        /// <summary>
        /// No selection-change handler is attached here; changing the combo box's choice raises
        /// nothing that these setters wire.
        /// </summary>
        internal virtual ComboBox cboBenefitUs115HFlg { get => _cboBenefitUs115HFlg; [MethodImpl(MethodImplOptions.Synchronized)] set => _cboBenefitUs115HFlg = value; }

        internal virtual Label Label304 { get => _Label304; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label304 = value; }

        internal virtual Label Label142 { get => _Label142; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label142 = value; }

        internal virtual Label Label164 { get => _Label164; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label164 = value; }

        /// <summary>
        /// Both this box and txtOSDed58 attach txtOtherGrossIncome_TextChanged. A change in either
        /// box calls that one method once, through its own separate subscription.
        /// </summary>
        internal virtual TextBox txtOSDed59
        {
            get => _txtOSDed59;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSDed59 = value;
                textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Shares the handler with txtOSDed59. Replacing this box detaches only this box's
        /// subscription and leaves the other box's untouched.
        /// </summary>
        internal virtual TextBox txtOSDed58
        {
            get => _txtOSDed58;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSDed58 = value;
                textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label165 { get => _Label165; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label165 = value; }

        /// <summary>
        /// This box and txtOSDed58RaceHor both route TextChanged to
        /// txtReceiptRaceHorse_TextChanged, so an edit to either runs the same method.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor
        {
            get => _txtOSDed59RaceHor;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSDed59RaceHor = value;
                textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Uses the same remove-then-add order as its paired box. The shared handler stays
        /// subscribed once per box, not once per assignment.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor
        {
            get => _txtOSDed58RaceHor;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSDed58RaceHor = value;
                textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label167 { get => _Label167; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label167 = value; }

        internal virtual Label Label168 { get => _Label168; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label168 = value; }

        /// <summary>
        /// The country code boxes are plain storage with no handlers attached.
        /// </summary>
        internal virtual TextBox txtMobileNoCountryCode1 { get => _txtMobileNoCountryCode1; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtMobileNoCountryCode1 = value; }

        internal virtual TextBox txtMobileNoCountryCode2 { get => _txtMobileNoCountryCode2; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtMobileNoCountryCode2 = value; }

        /// <summary>
        /// TextChanged here calls txtSTCG15Per_TextChanged, a method named after a different box,
        /// so an edit in this box runs that handler.
        /// </summary>
        internal virtual TextBox txtSTCGSpecialRateDTAA
        {
            get => _txtSTCGSpecialRateDTAA;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTCG15Per_TextChanged;
                TextBox textBox = _txtSTCGSpecialRateDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSTCGSpecialRateDTAA = value;
                textBox = _txtSTCGSpecialRateDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label169 { get => _Label169; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label169 = value; }

        /// <summary>
        /// TextChanged on this box is connected to txtLTCGwithIndex_TextChanged, so editing it runs
        /// that method.
        /// </summary>
        internal virtual TextBox txtLTCGSpecialRateDTAA
        {
            get => _txtLTCGSpecialRateDTAA;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLTCGwithIndex_TextChanged;
                TextBox textBox = _txtLTCGSpecialRateDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtLTCGSpecialRateDTAA = value;
                textBox = _txtLTCGSpecialRateDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label170 { get => _Label170; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label170 = value; }

        /// <summary>
        /// Advance, Change and MouseDown are moved together. The Change handler is what lets cell
        /// edits in this spreadsheet reach form code.
        /// </summary>
        internal virtual FpSpread sprOtherAllowanceDetails
        {
            get => _sprOtherAllowanceDetails;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprOtherAllowanceDetails_Advance;
                ChangeEventHandler value3 = sprOtherAllowanceDetails_Change;
                MouseEventHandler value4 = sprOtherAllowanceDetails_MouseDown;
                FpSpread fpSpread = _sprOtherAllowanceDetails;
                if (fpSpread != null)
                {
                    // All three handlers are detached from the old spreadsheet before
                    // reassignment, so none of them can fire twice or from a discarded instance.
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.MouseDown -= value4;
                }

                _sprOtherAllowanceDetails = value;
                fpSpread = _sprOtherAllowanceDetails;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored separately from its spreadsheet, and assigning one does not
        /// update the other.
        /// </summary>
        internal virtual SheetView sprOtherAllowanceDetails_Sheet1 { get => _sprOtherAllowanceDetails_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprOtherAllowanceDetails_Sheet1 = value; }

        /// <summary>
        /// A change in this total's text runs txtTotalGrossSalary_TextChanged, so any code that
        /// writes the allowance total also triggers that handler.
        /// </summary>
        internal virtual TextBox txtTotalOtherAllowance
        {
            get => _txtTotalOtherAllowance;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalGrossSalary_TextChanged;
                TextBox textBox = _txtTotalOtherAllowance;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalOtherAllowance = value;
                textBox = _txtTotalOtherAllowance;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label201 { get => _Label201; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label201 = value; }

        /// <summary>
        /// This box is the only one in this part whose TextChanged is routed to a method named
        /// after itself.
        /// </summary>
        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get => _txtSTCGSpecialRateIndiaDTAA;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTCGSpecialRateIndiaDTAA_TextChanged;
                TextBox textBox = _txtSTCGSpecialRateIndiaDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSTCGSpecialRateIndiaDTAA = value;
                textBox = _txtSTCGSpecialRateIndiaDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain storage: the remaining DTAA text boxes get no TextChanged wiring here, so writing
        /// to them raises no handler from this class.
        /// </summary>
        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA { get => _txtSTCGNotChargeableToTaxDTAA; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtSTCGNotChargeableToTaxDTAA = value; }

        internal virtual Label Label205 { get => _Label205; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label205 = value; }

        internal virtual TextBox txtTotalSTCGDTAA { get => _txtTotalSTCGDTAA; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtTotalSTCGDTAA = value; }

        internal virtual Label Label305 { get => _Label305; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label305 = value; }

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA { get => _txtLTCGSpecialRateIndiaDTAA; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtLTCGSpecialRateIndiaDTAA = value; }

        internal virtual Label Label308 { get => _Label308; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label308 = value; }

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA { get => _txtLTCGNotChargeableTaxDTAA; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtLTCGNotChargeableTaxDTAA = value; }

        internal virtual Label Label307 { get => _Label307; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label307 = value; }

        /// <summary>
        /// Wired like the allowance-details spreadsheet: Advance, Change and MouseDown each move to
        /// the new instance.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54
        {
            get => _sprCGDeduction54;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprCGDeduction54_Advance;
                ChangeEventHandler value3 = sprCGDeduction54_Change;
                MouseEventHandler value4 = sprCGDeduction54_MouseDown;
                FpSpread fpSpread = _sprCGDeduction54;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.MouseDown -= value4;
                }

                // The field is overwritten only after the old instance is fully detached. A null
                // value leaves the form with no capital-gains deduction spreadsheet events
                // subscribed.
                _sprCGDeduction54 = value;
                fpSpread = _sprCGDeduction54;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }
    }
}
