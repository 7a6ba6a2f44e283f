/*
 * Exposes each control on the form through an internal virtual property backed by a private field,
 * so code elsewhere in the form reads and replaces controls through these accessors. Getters
 * return the field as is. Setters are marked Synchronized, which locks on the form instance for
 * the duration of the assignment. Five setters (cboSevenProvo, cboResStatus, sprUnlisted,
 * sprDirector, cboReturnCode) also move event subscriptions: they detach this form's handlers from
 * the control currently held, store the new control, then attach the same handlers to it. This
 * keeps the handlers bound to whichever control the property holds, and assigning null leaves them
 * attached to nothing.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra {
    public partial class frmITR3_25 : Form {
        /// <summary>
        /// A plain pass-through with no event wiring. Replacing the label only swaps the stored
        /// reference, and nothing is detached from the old label. Being virtual, a derived form can
        /// override either accessor.
        /// </summary>
        internal virtual Label Label429 {
            get {
                return _Label429;
            }
            // Synchronized on an instance accessor takes a lock on this form object, so two
            // setters on the same form cannot run at once. The getter has no attribute and reads
            // the field without taking that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label429 = value;
            }
        }

        internal virtual Label Label415 {
            get {
                return _Label415;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label415 = value;
            }
        }

        /// <summary>
        /// Stores the text box as given, with no handlers attached. A null assignment is accepted
        /// and later reads return null.
        /// </summary>
        internal virtual TextBox txtNoticeNumber {
            get {
                return _txtNoticeNumber;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtNoticeNumber = value;
            }
        }

        /// <summary>
        /// Like the neighbouring combo boxes and text boxes without wiring, this setter does
        /// nothing beyond storing the reference. Any SelectedIndexChanged handling for it is not
        /// attached here.
        /// </summary>
        internal virtual ComboBox cboElectric {
            get {
                return _cboElectric;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboElectric = value;
            }
        }

        internal virtual ComboBox cboTravelExpenses {
            get {
                return _cboTravelExpenses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboTravelExpenses = value;
            }
        }

        internal virtual ComboBox cboDiposited1Crore {
            get {
                return _cboDiposited1Crore;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboDiposited1Crore = value;
            }
        }

        internal virtual TextBox txtElectric {
            get {
                return _txtElectric;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtElectric = value;
            }
        }

        internal virtual TextBox txtTravelExpenses {
            get {
                return _txtTravelExpenses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtTravelExpenses = value;
            }
        }

        internal virtual TextBox txtDiposited1Crore {
            get {
                return _txtDiposited1Crore;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtDiposited1Crore = value;
            }
        }

        internal virtual Label Label410 {
            get {
                return _Label410;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label410 = value;
            }
        }

        internal virtual Label Label411 {
            get {
                return _Label411;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label411 = value;
            }
        }

        internal virtual Label Label412 {
            get {
                return _Label412;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label412 = value;
            }
        }

        internal virtual Label Label413 {
            get {
                return _Label413;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label413 = value;
            }
        }

        /// <summary>
        /// The setter keeps exactly one SelectedIndexChanged subscription to
        /// cboSevenProvo_SelectedIndexChanged on the stored combo box. Example: if the field holds
        /// combo A and combo B is assigned, A loses the handler and B gains it. If A is assigned
        /// again, the handler is removed and re-added, which still leaves one subscription.
        /// </summary>
        internal virtual ComboBox cboSevenProvo {
            get {
                return _cboSevenProvo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // A new delegate is built on every set call. The removal below still finds the
                // earlier subscription because delegate equality compares the target object and
                // the method, and both are the same here.
                EventHandler value2 = cboSevenProvo_SelectedIndexChanged;
                // This local deliberately shadows the property name and reads the backing field
                // directly. An overridden getter therefore cannot change which control is
                // unsubscribed.
                ComboBox cboSevenProvo = _cboSevenProvo;
                // On the first assignment the field is still null, so there is nothing to detach
                // and the removal is skipped.
                if (cboSevenProvo != null) {
                    cboSevenProvo.SelectedIndexChanged -= value2;
                }

                // The field is updated before subscribing, and then re-read into the local. The
                // handler is attached to exactly what was stored.
                _cboSevenProvo = value;
                cboSevenProvo = _cboSevenProvo;
                // When null is assigned, nothing is subscribed. The previous control has already
                // lost its handler, so selection changes raise nothing on this form until a
                // non-null combo box is set.
                if (cboSevenProvo != null) {
                    cboSevenProvo.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual Label Label414 {
            get {
                return _Label414;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label414 = value;
            }
        }

        internal virtual ComboBox cboUnlisted {
            get {
                return _cboUnlisted;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboUnlisted = value;
            }
        }

        internal virtual ComboBox cboDirector {
            get {
                return _cboDirector;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboDirector = value;
            }
        }

        internal virtual ComboBox cboForeignExchangeFlag {
            get {
                return _cboForeignExchangeFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboForeignExchangeFlag = value;
            }
        }

        internal virtual Label Label351 {
            get {
                return _Label351;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label351 = value;
            }
        }

        internal virtual ComboBox cboBenefitUs115HFlg {
            get {
                return _cboBenefitUs115HFlg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboBenefitUs115HFlg = value;
            }
        }

        /// <summary>
        /// Uses the same detach, store, attach sequence as cboSevenProvo, here for
        /// cboResStatus_SelectedIndexChanged. Changing a selection on a combo box that was replaced
        /// through this property no longer reaches the handler.
        /// </summary>
        internal virtual ComboBox cboResStatus {
            get {
                return _cboResStatus;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Removing from the old control before the field is overwritten matters. Once the
                // field is overwritten, the form has no reference left to the old combo box, and
                // its subscription could never be removed.
                EventHandler value2 = cboResStatus_SelectedIndexChanged;
                ComboBox cboResStatus = _cboResStatus;
                if (cboResStatus != null) {
                    cboResStatus.SelectedIndexChanged -= value2;
                }

                _cboResStatus = value;
                cboResStatus = _cboResStatus;
                if (cboResStatus != null) {
                    cboResStatus.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual ComboBox cboRepCapacity {
            get {
                return _cboRepCapacity;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboRepCapacity = value;
            }
        }

        internal virtual Label Label350 {
            get {
                return _Label350;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label350 = value;
            }
        }

        /// <summary>
        /// Wires four events at once: Enter, Leave and MouseDown from the base control, and the
        /// spread's own Advance event. All four are removed from the old spread and added to the
        /// new one, so the set is never split between two spreads.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted {
            get {
                return _sprUnlisted;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = sprUnlisted_Enter;
                EventHandler value3 = sprUnlisted_Leave;
                // Advance uses the FarPoint AdvanceEventHandler delegate type and MouseDown uses
                // MouseEventHandler, not EventHandler. Each handler method's signature must match
                // its event's delegate, or the assignment will not compile.
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprUnlisted_Advance;
                MouseEventHandler value5 = sprUnlisted_MouseDown;
                FarPoint.Win.Spread.FpSpread sprUnlisted = _sprUnlisted;
                // A null old spread skips all four removals together. The four subscriptions are
                // always added or removed as a group.
                if (sprUnlisted != null) {
                    sprUnlisted.Enter -= value2;
                    sprUnlisted.Leave -= value3;
                    sprUnlisted.Advance -= value4;
                    sprUnlisted.MouseDown -= value5;
                }

                _sprUnlisted = value;
                sprUnlisted = _sprUnlisted;
                if (sprUnlisted != null) {
                    sprUnlisted.Enter += value2;
                    sprUnlisted.Leave += value3;
                    sprUnlisted.Advance += value4;
                    sprUnlisted.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// The sheet view is kept in its own field with no event wiring. Replacing sprUnlisted does
        /// not update this property, so callers that swap the spread must set the sheet separately
        /// if they need the two to match.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1 {
            get {
                return _sprUnlisted_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _sprUnlisted_Sheet1 = value;
            }
        }

        internal virtual Label Label16 {
            get {
                return _Label16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label16 = value;
            }
        }

        /// <summary>
        /// Follows the same pattern as sprUnlisted with the sprDirector_* handlers. The statements
        /// list Advance first here, but each event keeps its own invocation list, so this ordering
        /// has no effect on behaviour.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDirector {
            get {
                return _sprDirector;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // As in the other wired setters, the four delegates are created before any
                // removal. The same instances are used for both the unsubscribe and the subscribe.
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprDirector_Advance;
                EventHandler value3 = sprDirector_Enter;
                EventHandler value4 = sprDirector_Leave;
                MouseEventHandler value5 = sprDirector_MouseDown;
                FarPoint.Win.Spread.FpSpread sprDirector = _sprDirector;
                if (sprDirector != null) {
                    sprDirector.Advance -= value2;
                    sprDirector.Enter -= value3;
                    sprDirector.Leave -= value4;
                    sprDirector.MouseDown -= value5;
                }

                // A spread assigned here receives all four handlers. A spread that is replaced
                // keeps none of them, so events from it no longer reach this form.
                _sprDirector = value;
                sprDirector = _sprDirector;
                if (sprDirector != null) {
                    sprDirector.Advance += value2;
                    sprDirector.Enter += value3;
                    sprDirector.Leave += value4;
                    sprDirector.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// A plain accessor for the sheet view. Nothing ties its value to sprDirector, and no
        /// handler is attached when it changes.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1 {
            get {
                return _sprDirector_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _sprDirector_Sheet1 = value;
            }
        }

        internal virtual Label Label23 {
            get {
                return _Label23;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label23 = value;
            }
        }

        /// <summary>
        /// The two country-code text boxes are independent plain properties. Assigning one does not
        /// affect the other or the mobile number boxes.
        /// </summary>
        internal virtual TextBox txtCountryCodeMobileNo2 {
            get {
                return _txtCountryCodeMobileNo2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        internal virtual TextBox txtCountryCodeMobileNo1 {
            get {
                return _txtCountryCodeMobileNo1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        internal virtual Label Label304 {
            get {
                return _Label304;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label304 = value;
            }
        }

        /// <summary>
        /// A plain pass-through. The setter applies no format or length rule; any validation of the
        /// value has to happen where the text is read.
        /// </summary>
        internal virtual TextBox txtZipCode {
            get {
                return _txtZipCode;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtZipCode = value;
            }
        }

        internal virtual Label Label302 {
            get {
                return _Label302;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label302 = value;
            }
        }

        internal virtual TextBox txtAadharId {
            get {
                return _txtAadharId;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtAadharId = value;
            }
        }

        internal virtual Label Label303 {
            get {
                return _Label303;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label303 = value;
            }
        }

        internal virtual TextBox txtAadharNo {
            get {
                return _txtAadharNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtAadharNo = value;
            }
        }

        internal virtual Label Label229 {
            get {
                return _Label229;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label229 = value;
            }
        }

        /// <summary>
        /// Typed as MaskedTextBox, so callers can use mask-specific members such as Mask and
        /// MaskCompleted through this property.
        /// </summary>
        internal virtual MaskedTextBox mskNoticeDate {
            get {
                return _mskNoticeDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _mskNoticeDate = value;
            }
        }

        internal virtual Label Label33 {
            get {
                return _Label33;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label33 = value;
            }
        }

        internal virtual ComboBox cboPEIndiaYes {
            get {
                return _cboPEIndiaYes;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboPEIndiaYes = value;
            }
        }

        internal virtual TextBox txtIntermediaryCity {
            get {
                return _txtIntermediaryCity;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual TextBox txtIntemediaryName {
            get {
                return _txtIntemediaryName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtIntemediaryName = value;
            }
        }

        /// <summary>
        /// A plain check box accessor with no CheckedChanged wiring in its setter.
        /// </summary>
        internal virtual CheckBox chkERI {
            get {
                return _chkERI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _chkERI = value;
            }
        }

        internal virtual Label Label204 {
            get {
                return _Label204;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label204 = value;
            }
        }

        internal virtual ComboBox cboCountry {
            get {
                return _cboCountry;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _cboCountry = value;
            }
        }

        internal virtual TextBox txtEmail2 {
            get {
                return _txtEmail2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtEmail2 = value;
            }
        }

        internal virtual Label Label192 {
            get {
                return _Label192;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label192 = value;
            }
        }

        /// <summary>
        /// Despite its prefix, this property is declared as TextBox, not MaskedTextBox. Only
        /// TextBox members are reachable through it, and a MaskedTextBox cannot be assigned since
        /// the two types do not derive from each other.
        /// </summary>
        internal virtual TextBox mskReprPAN {
            get {
                return _mskReprPAN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _mskReprPAN = value;
            }
        }

        internal virtual TextBox txtReprAddress {
            get {
                return _txtReprAddress;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtReprAddress = value;
            }
        }

        internal virtual Label Label191 {
            get {
                return _Label191;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label191 = value;
            }
        }

        internal virtual TextBox txtReprName {
            get {
                return _txtReprName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtReprName = value;
            }
        }

        internal virtual Label Label240 {
            get {
                return _Label240;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label240 = value;
            }
        }

        internal virtual Label Label190 {
            get {
                return _Label190;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label190 = value;
            }
        }

        internal virtual Label Label31 {
            get {
                return _Label31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label31 = value;
            }
        }

        /// <summary>
        /// Wires cboReturnCode_SelectedIndexChanged with the same null-guarded swap used by the
        /// other combo boxes. Assigning the same combo box twice still leaves a single
        /// subscription.
        /// </summary>
        internal virtual ComboBox cboReturnCode {
            get {
                return _cboReturnCode;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Because the handler belongs to this form instance, a combo box moved to another
                // form instance through that form's property would have this form's handler
                // removed only by this setter, not by the other form.
                EventHandler value2 = cboReturnCode_SelectedIndexChanged;
                ComboBox cboReturnCode = _cboReturnCode;
                if (cboReturnCode != null) {
                    cboReturnCode.SelectedIndexChanged -= value2;
                }

                // The field changes only after the old subscription is gone. Assigning null clears
                // it and leaves no handler attached anywhere.
                _cboReturnCode = value;
                cboReturnCode = _cboReturnCode;
                if (cboReturnCode != null) {
                    cboReturnCode.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual Label Label230 {
            get {
                return _Label230;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label230 = value;
            }
        }

        internal virtual Label Label166 {
            get {
                return _Label166;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label166 = value;
            }
        }

        internal virtual Label Label209 {
            get {
                return _Label209;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label209 = value;
            }
        }

        internal virtual Label Label1 {
            get {
                return _Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label1 = value;
            }
        }

        internal virtual TextBox txtFirstName {
            get {
                return _txtFirstName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtFirstName = value;
            }
        }

        internal virtual Label Label4 {
            get {
                return _Label4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label4 = value;
            }
        }

        internal virtual TextBox txtMobileNo2 {
            get {
                return _txtMobileNo2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtMobileNo2 = value;
            }
        }

        internal virtual Label Label5 {
            get {
                return _Label5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label5 = value;
            }
        }

        /// <summary>
        /// Like mskNoticeDate, this is typed as MaskedTextBox, and its setter only stores the
        /// reference.
        /// </summary>
        internal virtual MaskedTextBox mskDOB {
            get {
                return _mskDOB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _mskDOB = value;
            }
        }

        internal virtual TextBox txtMiddleName {
            get {
                return _txtMiddleName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtMiddleName = value;
            }
        }

        internal virtual TextBox txtLastName {
            get {
                return _txtLastName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtLastName = value;
            }
        }

        /// <summary>
        /// The last of the plain label accessors. It stores the reference under the same instance
        /// lock and attaches no events.
        /// </summary>
        internal virtual Label Label7 {
            get {
                return _Label7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _Label7 = value;
            }
        }
    }
}
