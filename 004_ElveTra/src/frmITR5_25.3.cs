/*
 * Exposes the form's designer-managed controls as internal virtual properties over private backing
 * fields, so the designer setup code and the rest of this partial class read and replace each
 * control through one accessor. Every setter carries MethodImplOptions.Synchronized, while no
 * getter does. Where a control drives the form's calculations, its setter moves the event
 * subscriptions from the old control to the new one. That is how TextChanged, CheckedChanged,
 * EditChange, Advance and MouseDown reach the form's handlers. Several tax-amount boxes share one
 * TextChanged handler and two capital-gains boxes share another, so an edit to any box in a group
 * runs the same handler.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {

        #region "Designer Variables"

        /// <summary>
        /// Plain pass-through property: assigning it only stores the reference, so this accessor
        /// routes none of the label's events to the form.
        /// </summary>
        internal virtual Label Label482
        {
            // The getter takes no lock, so a read can overlap a setter running on another thread.
            // WinForms controls must still be used on the thread that created them, so the lock
            // does not make cross-thread use of a control valid.
            get { return _Label482; }
            // Synchronized on an instance member locks the form instance for the whole setter, so
            // two assignments to these properties on the same form never interleave. Any other
            // code that locks on the form object contends for the same lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label482 = value; }
        }

        internal virtual TextBox txtCGC3
        {
            get { return _txtCGC3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCGC3 = value; }
        }

        internal virtual Label Label459
        {
            get { return _Label459; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label459 = value; }
        }

        /// <summary>
        /// Assigning a box here wires its TextChanged to txtHPIncome_TextChanged, the same handler
        /// txtVDACG uses, so a text change in either box runs that handler.
        /// </summary>
        internal virtual TextBox txtTotalCGTI
        {
            get { return _txtTotalCGTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unsubscribe from the control being replaced before the field is overwritten.
                // Once the field points at the new control the old reference is gone, and the old
                // box would keep invoking the handler for as long as it lives.
                if (_txtTotalCGTI != null)
                {
                    _txtTotalCGTI.TextChanged -= txtHPIncome_TextChanged;
                }

                // Null is accepted: the old control was detached above and the check below skips
                // subscribing, which leaves the property empty with no handler attached.
                _txtTotalCGTI = value;
                if (_txtTotalCGTI != null)
                {
                    // Because the detach runs first, re-assigning the same instance removes and
                    // then re-adds the handler, so it ends with one subscription rather than two.
                    _txtTotalCGTI.TextChanged += txtHPIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label484
        {
            get { return _Label484; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label484 = value; }
        }

        /// <summary>
        /// This box feeds two handlers. A multicast event calls its subscribers in the order they
        /// were added, so on each change txtHPIncome_TextChanged runs before txtVDACG_TextChanged.
        /// </summary>
        internal virtual TextBox txtVDACG
        {
            get { return _txtVDACG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtVDACG != null)
                {
                    _txtVDACG.TextChanged -= txtHPIncome_TextChanged;
                    // Both handlers are removed from the old control. Dropping either removal
                    // would leave the old box still invoking that handler.
                    _txtVDACG.TextChanged -= txtVDACG_TextChanged;
                }

                _txtVDACG = value;
                if (_txtVDACG != null)
                {
                    // Swapping these two lines swaps the order in which the handlers run on every
                    // TextChanged.
                    _txtVDACG.TextChanged += txtHPIncome_TextChanged;
                    _txtVDACG.TextChanged += txtVDACG_TextChanged;
                }
            }
        }

        internal virtual Label Label483
        {
            get { return _Label483; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label483 = value; }
        }

        internal virtual Label lblITR5
        {
            get { return _lblITR5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblITR5 = value; }
        }

        /// <summary>
        /// Unlike chksec160, these check boxes get no CheckedChanged subscription here, so toggling
        /// them notifies nothing on the form through this accessor.
        /// </summary>
        internal virtual CheckBox CBBFLAEditFlag
        {
            get { return _CBBFLAEditFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _CBBFLAEditFlag = value; }
        }

        internal virtual CheckBox CBCYLAEditFlag
        {
            get { return _CBCYLAEditFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _CBCYLAEditFlag = value; }
        }

        internal virtual Label Label155
        {
            get { return _Label155; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label155 = value; }
        }

        /// <summary>
        /// The FarPoint spread routes EditChange and Advance to the form. Both are detached from
        /// the old spread before replacement, so only the current grid raises them into the form.
        /// </summary>
        internal virtual FpSpread sprTPSAPaymentDetails
        {
            get { return _sprTPSAPaymentDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both removals sit in one block, and the null check guards the first assignment,
                // when there is no previous grid to detach from.
                if (_sprTPSAPaymentDetails != null)
                {
                    _sprTPSAPaymentDetails.EditChange -= sprTPSAPaymentDetails_EditChange;
                    _sprTPSAPaymentDetails.Advance -= sprTPSAPaymentDetails_Advance;
                }

                _sprTPSAPaymentDetails = value;
                if (_sprTPSAPaymentDetails != null)
                {
                    _sprTPSAPaymentDetails.EditChange += sprTPSAPaymentDetails_EditChange;
                    _sprTPSAPaymentDetails.Advance += sprTPSAPaymentDetails_Advance;
                }
            }
        }

        /// <summary>
        /// The sheet is held apart from its spread and gets no events. Replacing
        /// sprTPSAPaymentDetails does not update this property, so both must be assigned together
        /// for the sheet to stay paired with its grid.
        /// </summary>
        internal virtual SheetView sprTPSAPaymentDetails_Sheet1
        {
            get { return _sprTPSAPaymentDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTPSAPaymentDetails_Sheet1 = value; }
        }

        internal virtual Label lblDDTPayment
        {
            get { return _lblDDTPayment; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblDDTPayment = value; }
        }

        /// <summary>
        /// txtNetTaxPayable and txtTaxesPaid get no handler here, so changing their text does not
        /// feed any of the form's TextChanged handlers through this accessor.
        /// </summary>
        internal virtual TextBox txtNetTaxPayable
        {
            get { return _txtNetTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNetTaxPayable = value; }
        }

        internal virtual TextBox txtTaxesPaid
        {
            get { return _txtTaxesPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTaxesPaid = value; }
        }

        /// <summary>
        /// txtTotalAdditionalTax, txtHealthEducationCess, txtSurcharge12Perc,
        /// txtAdditionalIncTax18PercAbove and txtAmtPrimaryAdjUs92CE_2A all subscribe
        /// txtAmtPrimaryAdjUs92CE_2A_TextChanged, so a change in any of the five runs it. If that
        /// handler writes a different value into another box of the group, that write raises
        /// TextChanged again and re-enters the handler.
        /// </summary>
        internal virtual TextBox txtTotalAdditionalTax
        {
            get { return _txtTotalAdditionalTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach first, as in the other wired setters, so replacing the box does not leave
                // the old control still calling the shared handler.
                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }

                _txtTotalAdditionalTax = value;
                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtHealthEducationCess
        {
            get { return _txtHealthEducationCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }

                _txtHealthEducationCess = value;
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSurcharge12Perc
        {
            get { return _txtSurcharge12Perc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }

                _txtSurcharge12Perc = value;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAdditionalIncTax18PercAbove
        {
            get { return _txtAdditionalIncTax18PercAbove; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }

                _txtAdditionalIncTax18PercAbove = value;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }
            }
        }

        internal virtual Label Label485
        {
            get { return _Label485; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label485 = value; }
        }

        internal virtual Label Label486
        {
            get { return _Label486; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label486 = value; }
        }

        internal virtual Label Label487
        {
            get { return _Label487; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label487 = value; }
        }

        internal virtual Label Label488
        {
            get { return _Label488; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label488 = value; }
        }

        internal virtual Label Label489
        {
            get { return _Label489; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label489 = value; }
        }

        internal virtual Label Label490
        {
            get { return _Label490; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label490 = value; }
        }

        /// <summary>
        /// The box the shared handler is named after is itself a subscriber, so typing in it runs
        /// the same handler as edits to the tax, surcharge and cess boxes.
        /// </summary>
        internal virtual TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get { return _txtAmtPrimaryAdjUs92CE_2A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                }
            }
        }

        internal virtual Label Label491
        {
            get { return _Label491; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label491 = value; }
        }

        internal virtual Label Label494
        {
            get { return _Label494; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label494 = value; }
        }

        /// <summary>
        /// No combo box in this file subscribes to a selection event here. Picking a value in
        /// cboSection115BADAY, cboWhetherMSME, cboNewtax115BAE, cboPartnerinFirm or cboITRDueDate
        /// therefore notifies no handler through these accessors.
        /// </summary>
        internal virtual ComboBox cboSection115BADAY
        {
            get { return _cboSection115BADAY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSection115BADAY = value; }
        }

        internal virtual Label Label493
        {
            get { return _Label493; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label493 = value; }
        }

        internal virtual Label Label492
        {
            get { return _Label492; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label492 = value; }
        }

        internal virtual TextBox txtForm10IEAckNo1
        {
            get { return _txtForm10IEAckNo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAckNo1 = value; }
        }

        /// <summary>
        /// The masked date boxes are plain stores as well; their text is not tied to any handler by
        /// these setters.
        /// </summary>
        internal virtual MaskedTextBox mskForm10IEDate1
        {
            get { return _mskForm10IEDate1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEDate1 = value; }
        }

        internal virtual Label Label495
        {
            get { return _Label495; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label495 = value; }
        }

        internal virtual TextBox txtTotalRenumeration2
        {
            get { return _txtTotalRenumeration2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalRenumeration2 = value; }
        }

        internal virtual TextBox txtIntermediaryCity
        {
            get { return _txtIntermediaryCity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntermediaryCity = value; }
        }

        internal virtual TextBox txtIntemediaryName
        {
            get { return _txtIntemediaryName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntemediaryName = value; }
        }

        internal virtual CheckBox chkERI
        {
            get { return _chkERI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkERI = value; }
        }

        internal virtual TextBox txtFormPlace
        {
            get { return _txtFormPlace; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtFormPlace = value; }
        }

        internal virtual Label Label496
        {
            get { return _Label496; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label496 = value; }
        }

        /// <summary>
        /// chksec160's CheckedChanged goes to chksec160_CheckedChanged. WinForms raises
        /// CheckedChanged whenever the value changes, so the handler also runs when code sets
        /// Checked, not only on a user click.
        /// </summary>
        internal virtual CheckBox chksec160
        {
            get { return _chksec160; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach from the previous check box so that a replaced control no longer calls
                // the handler.
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged -= chksec160_CheckedChanged;
                }

                _chksec160 = value;
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged += chksec160_CheckedChanged;
                }
            }
        }

        internal virtual TextBox txtMSMERegNo
        {
            get { return _txtMSMERegNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMSMERegNo = value; }
        }

        internal virtual Label Label504
        {
            get { return _Label504; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label504 = value; }
        }

        internal virtual ComboBox cboWhetherMSME
        {
            get { return _cboWhetherMSME; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboWhetherMSME = value; }
        }

        internal virtual Label Label505
        {
            get { return _Label505; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label505 = value; }
        }

        internal virtual Label Label500
        {
            get { return _Label500; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label500 = value; }
        }

        internal virtual TextBox txtForm10IFAAckNo
        {
            get { return _txtForm10IFAAckNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IFAAckNo = value; }
        }

        internal virtual MaskedTextBox mskForm10IFADate
        {
            get { return _mskForm10IFADate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IFADate = value; }
        }

        internal virtual Label Label502
        {
            get { return _Label502; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label502 = value; }
        }

        internal virtual ComboBox cboNewtax115BAE
        {
            get { return _cboNewtax115BAE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboNewtax115BAE = value; }
        }

        internal virtual Label Label503
        {
            get { return _Label503; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label503 = value; }
        }

        internal virtual ComboBox cboPartnerinFirm
        {
            get { return _cboPartnerinFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboPartnerinFirm = value; }
        }

        internal virtual Label Label509
        {
            get { return _Label509; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label509 = value; }
        }

        internal virtual Label Label506
        {
            get { return _Label506; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label506 = value; }
        }

        internal virtual Label Label507
        {
            get { return _Label507; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label507 = value; }
        }

        internal virtual MaskedTextBox mskLEIDate
        {
            get { return _mskLEIDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskLEIDate = value; }
        }

        internal virtual TextBox txtLEINumber
        {
            get { return _txtLEINumber; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLEINumber = value; }
        }

        internal virtual Label Label508
        {
            get { return _Label508; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label508 = value; }
        }

        /// <summary>
        /// Advance and MouseDown of this spread go to the form. MouseDown is raised for any button
        /// pressed over the control, so every press on the grid reaches sprPartnerInFirm_MouseDown.
        /// </summary>
        internal virtual FpSpread sprPartnerInFirm
        {
            get { return _sprPartnerInFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both subscriptions are removed together; leaving either on the old grid would
                // keep it calling the form after replacement.
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance -= sprPartnerInFirm_Advance;
                    _sprPartnerInFirm.MouseDown -= sprPartnerInFirm_MouseDown;
                }

                _sprPartnerInFirm = value;
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance += sprPartnerInFirm_Advance;
                    _sprPartnerInFirm.MouseDown += sprPartnerInFirm_MouseDown;
                }
            }
        }

        /// <summary>
        /// Like the payment-details sheet, this sheet is not updated when sprPartnerInFirm is
        /// replaced, so the two must be set together.
        /// </summary>
        internal virtual SheetView sprPartnerInFirm_Sheet1
        {
            get { return _sprPartnerInFirm_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPartnerInFirm_Sheet1 = value; }
        }

        /// <summary>
        /// The due-date combo is a plain store with no selection handler attached here.
        /// </summary>
        internal virtual ComboBox cboITRDueDate
        {
            get { return _cboITRDueDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRDueDate = value; }
        }

        internal virtual Label Label510
        {
            get { return _Label510; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label510 = value; }
        }

        /// <summary>
        /// Plain pass-through like the labels: no event wiring, so UDIN edits reach no handler
        /// through this property.
        /// </summary>
        internal virtual TextBox txtAuditReportUDIN
        {
            get { return _txtAuditReportUDIN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditReportUDIN = value; }
        }

        #endregion

    }
}
