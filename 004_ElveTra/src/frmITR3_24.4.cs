using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Each property here wraps a designer-created control in a backing field, and the form's
        /// code reaches the control through the property. The setter alone carries
        /// MethodImplOptions.Synchronized, so it holds the lock on this form instance while it
        /// runs. The getter takes no lock.
        /// </summary>
        internal virtual ComboBox cboElectric
        {
            get { return _cboElectric; }
            // For an instance member, Synchronized locks this form object for the duration of the
            // setter. Any other code that locks the same form waits until the assignment finishes.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboElectric = value; }
        }

        internal virtual ComboBox cboTravelExpenses
        {
            get { return _cboTravelExpenses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboTravelExpenses = value; }
        }

        internal virtual ComboBox cboDiposited1Crore
        {
            get { return _cboDiposited1Crore; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboDiposited1Crore = value; }
        }

        internal virtual TextBox txtElectric
        {
            get { return _txtElectric; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtElectric = value; }
        }

        internal virtual TextBox txtTravelExpenses
        {
            get { return _txtTravelExpenses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTravelExpenses = value; }
        }

        internal virtual TextBox txtDiposited1Crore
        {
            get { return _txtDiposited1Crore; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDiposited1Crore = value; }
        }

        internal virtual Label Label410
        {
            get { return _Label410; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label410 = value; }
        }

        internal virtual Label Label411
        {
            get { return _Label411; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label411 = value; }
        }

        internal virtual Label Label412
        {
            get { return _Label412; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label412 = value; }
        }

        internal virtual Label Label413
        {
            get { return _Label413; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label413 = value; }
        }

        /// <summary>
        /// This setter also moves the SelectedIndexChanged handler from the old combo box to the
        /// new one. Assigning a different control always leaves the handler attached to that
        /// control only.
        /// </summary>
        internal virtual ComboBox cboSevenProvo
        {
            get { return _cboSevenProvo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is detached from the outgoing control first. Otherwise a control
                // dropped from this property would still fire cboSevenProvo_SelectedIndexChanged
                // on this form.
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= cboSevenProvo_SelectedIndexChanged;
                }
                // The field is replaced between the detach and the attach. The detach must see the
                // old control and the attach the new one, so these three steps cannot be
                // reordered.
                _cboSevenProvo = value;
                // A null assignment clears the field and attaches nothing. Reassigning the same
                // control detaches and then reattaches, so the handler still runs once per change,
                // not twice.
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += cboSevenProvo_SelectedIndexChanged;
                }
            }
        }

        internal virtual Label Label414
        {
            get { return _Label414; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label414 = value; }
        }

        internal virtual ComboBox cboUnlisted
        {
            get { return _cboUnlisted; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboUnlisted = value; }
        }

        internal virtual ComboBox cboDirector
        {
            get { return _cboDirector; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboDirector = value; }
        }

        internal virtual ComboBox cboForeignExchangeFlag
        {
            get { return _cboForeignExchangeFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboForeignExchangeFlag = value; }
        }

        internal virtual Label Label351
        {
            get { return _Label351; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label351 = value; }
        }

        internal virtual ComboBox cboBenefitUs115HFlg
        {
            get { return _cboBenefitUs115HFlg; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboBenefitUs115HFlg = value; }
        }

        /// <summary>
        /// The same detach, replace, attach sequence applies here, for
        /// cboResStatus_SelectedIndexChanged.
        /// </summary>
        internal virtual ComboBox cboResStatus
        {
            get { return _cboResStatus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= cboResStatus_SelectedIndexChanged;
                }
                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += cboResStatus_SelectedIndexChanged;
                }
            }
        }

        internal virtual ComboBox cboRepCapacity
        {
            get { return _cboRepCapacity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboRepCapacity = value; }
        }

        internal virtual Label Label350
        {
            get { return _Label350; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label350 = value; }
        }

        /// <summary>
        /// The grid setter rewires four handlers together. Enter, Leave and MouseDown are reached
        /// through a cast to Control, and Advance is an event of FpSpread itself. All four must be
        /// removed from the old grid and added to the new one, or events from a replaced grid keep
        /// reaching this form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get { return _sprUnlisted; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All unsubscriptions run before the field changes. Each -= must name the same
                // handler as its matching +=, or the old grid keeps that subscription.
                if (_sprUnlisted != null)
                {
                    ((Control)_sprUnlisted).Enter -= sprUnlisted_Enter;
                    ((Control)_sprUnlisted).Leave -= sprUnlisted_Leave;
                    // Advance is raised by the spread control itself, not by Control, so it needs
                    // no cast.
                    _sprUnlisted.Advance -= sprUnlisted_Advance;
                    ((Control)_sprUnlisted).MouseDown -= sprUnlisted_MouseDown;
                }
                // The order of the four subscriptions does not matter, because each targets a
                // different event. Only the detach-before-replace order does.
                _sprUnlisted = value;
                if (_sprUnlisted != null)
                {
                    ((Control)_sprUnlisted).Enter += sprUnlisted_Enter;
                    ((Control)_sprUnlisted).Leave += sprUnlisted_Leave;
                    _sprUnlisted.Advance += sprUnlisted_Advance;
                    ((Control)_sprUnlisted).MouseDown += sprUnlisted_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet has no events wired here. Replacing the grid does not update this property, so
        /// the two must be assigned together to stay paired.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
        {
            get { return _sprUnlisted_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprUnlisted_Sheet1 = value; }
        }

        internal virtual Label Label16
        {
            get { return _Label16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label16 = value; }
        }

        /// <summary>
        /// The director grid follows the same rewiring rule as the unlisted-share grid, with
        /// Advance listed first. The order among distinct events does not change behaviour.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get { return _sprDirector; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDirector != null)
                {
                    // This must mirror the += list below handler for handler. A handler added
                    // there but not removed here stays attached to a replaced grid.
                    _sprDirector.Advance -= sprDirector_Advance;
                    ((Control)_sprDirector).Enter -= sprDirector_Enter;
                    ((Control)_sprDirector).Leave -= sprDirector_Leave;
                    ((Control)_sprDirector).MouseDown -= sprDirector_MouseDown;
                }
                _sprDirector = value;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance += sprDirector_Advance;
                    ((Control)_sprDirector).Enter += sprDirector_Enter;
                    ((Control)_sprDirector).Leave += sprDirector_Leave;
                    ((Control)_sprDirector).MouseDown += sprDirector_MouseDown;
                }
            }
        }

        /// <summary>
        /// As with the unlisted sheet, this is a separate plain field. It is not derived from
        /// sprDirector.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
        {
            get { return _sprDirector_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDirector_Sheet1 = value; }
        }

        internal virtual Label Label23
        {
            get { return _Label23; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label23 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get { return _txtCountryCodeMobileNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo2 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get { return _txtCountryCodeMobileNo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo1 = value; }
        }

        internal virtual Label Label304
        {
            get { return _Label304; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label304 = value; }
        }

        internal virtual TextBox txtZipCode
        {
            get { return _txtZipCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtZipCode = value; }
        }

        internal virtual Label Label302
        {
            get { return _Label302; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label302 = value; }
        }

        internal virtual TextBox txtAadharId
        {
            get { return _txtAadharId; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAadharId = value; }
        }

        internal virtual Label Label303
        {
            get { return _Label303; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label303 = value; }
        }

        internal virtual TextBox txtAadharNo
        {
            get { return _txtAadharNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAadharNo = value; }
        }

        internal virtual Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        /// <summary>
        /// The date comes from a MaskedTextBox, so its Text follows whatever mask the designer set
        /// on the control. This property does not impose one.
        /// </summary>
        internal virtual MaskedTextBox mskNoticeDate
        {
            get { return _mskNoticeDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskNoticeDate = value; }
        }

        internal virtual Label Label33
        {
            get { return _Label33; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label33 = value; }
        }

        internal virtual ComboBox cboPEIndiaYes
        {
            get { return _cboPEIndiaYes; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboPEIndiaYes = value; }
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

        internal virtual Label Label204
        {
            get { return _Label204; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label204 = value; }
        }

        internal virtual ComboBox cboCountry
        {
            get { return _cboCountry; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCountry = value; }
        }

        internal virtual TextBox txtEmail2
        {
            get { return _txtEmail2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtEmail2 = value; }
        }

        internal virtual Label Label192
        {
            get { return _Label192; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label192 = value; }
        }

        /// <summary>
        /// Despite the msk prefix this is declared as a plain TextBox. No input mask comes with
        /// this type, so any format checks on the representative's PAN happen elsewhere.
        /// </summary>
        internal virtual TextBox mskReprPAN
        {
            get { return _mskReprPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskReprPAN = value; }
        }

        internal virtual TextBox txtReprAddress
        {
            get { return _txtReprAddress; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprAddress = value; }
        }

        internal virtual Label Label191
        {
            get { return _Label191; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label191 = value; }
        }

        internal virtual TextBox txtReprName
        {
            get { return _txtReprName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprName = value; }
        }

        internal virtual Label Label240
        {
            get { return _Label240; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label240 = value; }
        }

        internal virtual Label Label190
        {
            get { return _Label190; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label190 = value; }
        }

        internal virtual Label Label31
        {
            get { return _Label31; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label31 = value; }
        }

        /// <summary>
        /// Changing the selection here raises cboReturnCode_SelectedIndexChanged only while this
        /// property's current control holds the subscription added below.
        /// </summary>
        internal virtual ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is detached before the field is overwritten, so a control that is no
                // longer on this property stops driving the handler.
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged -= cboReturnCode_SelectedIndexChanged;
                }
                _cboReturnCode = value;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged += cboReturnCode_SelectedIndexChanged;
                }
            }
        }

        internal virtual Label Label230
        {
            get { return _Label230; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label230 = value; }
        }

        internal virtual Label Label166
        {
            get { return _Label166; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label166 = value; }
        }

        internal virtual Label Label209
        {
            get { return _Label209; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label209 = value; }
        }

        internal virtual Label Label1
        {
            get { return _Label1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        internal virtual TextBox txtFirstName
        {
            get { return _txtFirstName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtFirstName = value; }
        }

        internal virtual Label Label4
        {
            get { return _Label4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label4 = value; }
        }

        internal virtual TextBox txtMobileNo2
        {
            get { return _txtMobileNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMobileNo2 = value; }
        }

        internal virtual Label Label5
        {
            get { return _Label5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label5 = value; }
        }

        /// <summary>
        /// Like mskNoticeDate, the date of birth relies on the control's own mask. The property
        /// only swaps the reference under the instance lock.
        /// </summary>
        internal virtual MaskedTextBox mskDOB
        {
            get { return _mskDOB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDOB = value; }
        }

        internal virtual TextBox txtMiddleName
        {
            get { return _txtMiddleName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMiddleName = value; }
        }

        internal virtual TextBox txtLastName
        {
            get { return _txtLastName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLastName = value; }
        }

        internal virtual Label Label7
        {
            get { return _Label7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }

        internal virtual ComboBox cboStatus
        {
            get { return _cboStatus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboStatus = value; }
        }

        internal virtual Label Label8
        {
            get { return _Label8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label8 = value; }
        }

        internal virtual Label Label27
        {
            get { return _Label27; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label27 = value; }
        }
    }
}
