/*
 * Holds the form's labels, text boxes, state combo box and spreadsheet grid in internal virtual
 * properties, each backed by a private field. Most accessors only read or write that field. The
 * setters for the income and capital-gains text boxes also move a TextChanged subscription from
 * the control being replaced to the new one. Several boxes share a handler, so an edit in any box
 * of a group runs the same code, and swapping a control in code keeps that wiring intact.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Plain pass-through accessor: assigning another Label only replaces the stored reference
        /// and attaches no events. Every Label below works the same way, as do the PAN, address,
        /// city, PIN, contact and representative boxes and cboState.
        /// </summary>
        internal virtual Label Label9
        {
            get { return _Label9; }
            set { _Label9 = value; }
        }

        internal virtual TextBox txtPAN
        {
            get { return _txtPAN; }
            set { _txtPAN = value; }
        }

        internal virtual Label Label10
        {
            get { return _Label10; }
            set { _Label10 = value; }
        }

        internal virtual TextBox txtAddress1
        {
            get { return _txtAddress1; }
            set { _txtAddress1 = value; }
        }

        internal virtual Label Label11
        {
            get { return _Label11; }
            set { _Label11 = value; }
        }

        internal virtual TextBox txtAddress2
        {
            get { return _txtAddress2; }
            set { _txtAddress2 = value; }
        }

        internal virtual Label Label12
        {
            get { return _Label12; }
            set { _Label12 = value; }
        }

        internal virtual TextBox txtAddress3
        {
            get { return _txtAddress3; }
            set { _txtAddress3 = value; }
        }

        internal virtual TextBox txtAddress4
        {
            get { return _txtAddress4; }
            set { _txtAddress4 = value; }
        }

        internal virtual Label Label13
        {
            get { return _Label13; }
            set { _Label13 = value; }
        }

        internal virtual Label Label14
        {
            get { return _Label14; }
            set { _Label14 = value; }
        }

        internal virtual ComboBox cboState
        {
            get { return _cboState; }
            set { _cboState = value; }
        }

        internal virtual TextBox txtCity
        {
            get { return _txtCity; }
            set { _txtCity = value; }
        }

        internal virtual Label Label15
        {
            get { return _Label15; }
            set { _Label15 = value; }
        }

        internal virtual Label Label16
        {
            get { return _Label16; }
            set { _Label16 = value; }
        }

        internal virtual TextBox txtPIN
        {
            get { return _txtPIN; }
            set { _txtPIN = value; }
        }

        internal virtual Label Label17
        {
            get { return _Label17; }
            set { _Label17 = value; }
        }

        internal virtual Label Label18
        {
            get { return _Label18; }
            set { _Label18 = value; }
        }

        internal virtual TextBox txtEmail1
        {
            get { return _txtEmail1; }
            set { _txtEmail1 = value; }
        }

        internal virtual Label Label20
        {
            get { return _Label20; }
            set { _Label20 = value; }
        }

        internal virtual TextBox txtSTDCode
        {
            get { return _txtSTDCode; }
            set { _txtSTDCode = value; }
        }

        internal virtual TextBox txtMobileNo1
        {
            get { return _txtMobileNo1; }
            set { _txtMobileNo1 = value; }
        }

        internal virtual TextBox txtPhoneNo
        {
            get { return _txtPhoneNo; }
            set { _txtPhoneNo = value; }
        }

        internal virtual Label Label19
        {
            get { return _Label19; }
            set { _Label19 = value; }
        }

        internal virtual Label Label204
        {
            get { return _Label204; }
            set { _Label204 = value; }
        }

        internal virtual Label Label231
        {
            get { return _Label231; }
            set { _Label231 = value; }
        }

        internal virtual TextBox mskReprPAN
        {
            get { return _mskReprPAN; }
            set { _mskReprPAN = value; }
        }

        internal virtual TextBox txtReprAddress
        {
            get { return _txtReprAddress; }
            set { _txtReprAddress = value; }
        }

        internal virtual TextBox txtReprName
        {
            get { return _txtReprName; }
            set { _txtReprName = value; }
        }

        internal virtual Label Label32
        {
            get { return _Label32; }
            set { _Label32 = value; }
        }

        internal virtual Label Label31
        {
            get { return _Label31; }
            set { _Label31 = value; }
        }

        internal virtual Label Label230
        {
            get { return _Label230; }
            set { _Label230 = value; }
        }

        internal virtual Label Label228
        {
            get { return _Label228; }
            set { _Label228 = value; }
        }

        internal virtual Label Label209
        {
            get { return _Label209; }
            set { _Label209 = value; }
        }

        internal virtual Label lblBS
        {
            get { return _lblBS; }
            set { _lblBS = value; }
        }

        internal virtual Label lblpl
        {
            get { return _lblpl; }
            set { _lblpl = value; }
        }

        /// <summary>
        /// The grid and its SheetView are separate properties. Setting one leaves the other
        /// unchanged, so replacing the grid does not by itself change what sprBalanceSheet_Sheet1
        /// returns.
        /// </summary>
        internal virtual FpSpread sprBalanceSheet
        {
            get { return _sprBalanceSheet; }
            set { _sprBalanceSheet = value; }
        }

        internal virtual SheetView sprBalanceSheet_Sheet1
        {
            get { return _sprBalanceSheet_Sheet1; }
            set { _sprBalanceSheet_Sheet1 = value; }
        }

        /// <summary>
        /// Assigning a box here detaches txtHPIncome_TextChanged from the previous control and
        /// attaches it to the new one, so only the stored control raises it. txtHPIncome and
        /// txtCGIncome use the same handler, so an edit in any of the three runs the same code.
        /// </summary>
        internal virtual TextBox txtBusinessIncome
        {
            get { return _txtBusinessIncome; }
            set
            {
                // The null check skips unsubscribing when the field holds no control, which avoids
                // a NullReferenceException. Removal has to happen before the field is overwritten,
                // because afterwards the old control can no longer be reached and would keep
                // firing the handler.
                if (_txtBusinessIncome != null) _txtBusinessIncome.TextChanged -= txtHPIncome_TextChanged;
                _txtBusinessIncome = value;
                // Assigning null leaves the handler attached to nothing. Assigning the same box
                // again runs -= and then +=, so it ends with one subscription, not two, and the
                // handler is not run twice per edit.
                if (_txtBusinessIncome != null) _txtBusinessIncome.TextChanged += txtHPIncome_TextChanged;
            }
        }

        internal virtual Label Label178
        {
            get { return _Label178; }
            set { _Label178 = value; }
        }

        /// <summary>
        /// Same remove-then-add pattern, but for txtPGFromBusiness_TextChanged. That handler is
        /// shared with the speculative-business box and with txtPGFromBusiness, so an edit in any
        /// of the three runs it.
        /// </summary>
        internal virtual TextBox txtPFFromSpecifiedBusiness
        {
            get { return _txtPFFromSpecifiedBusiness; }
            set
            {
                // Unhook from the outgoing control first; otherwise both the old and new boxes
                // would raise the shared handler.
                if (_txtPFFromSpecifiedBusiness != null) _txtPFFromSpecifiedBusiness.TextChanged -= txtPGFromBusiness_TextChanged;
                _txtPFFromSpecifiedBusiness = value;
                if (_txtPFFromSpecifiedBusiness != null) _txtPFFromSpecifiedBusiness.TextChanged += txtPGFromBusiness_TextChanged;
            }
        }

        /// <summary>
        /// Second member of the txtPGFromBusiness_TextChanged group. Replacing this control does
        /// not affect the subscriptions of the other two boxes in the group.
        /// </summary>
        internal virtual TextBox txtPFFromSpeculativeBusiness
        {
            get { return _txtPFFromSpeculativeBusiness; }
            set
            {
                if (_txtPFFromSpeculativeBusiness != null) _txtPFFromSpeculativeBusiness.TextChanged -= txtPGFromBusiness_TextChanged;
                _txtPFFromSpeculativeBusiness = value;
                if (_txtPFFromSpeculativeBusiness != null) _txtPFFromSpeculativeBusiness.TextChanged += txtPGFromBusiness_TextChanged;
            }
        }

        /// <summary>
        /// This box is wired to the handler that bears its own name, like the other two boxes in
        /// its group. Text set on it in code raises TextChanged just as typing does.
        /// </summary>
        internal virtual TextBox txtPGFromBusiness
        {
            get { return _txtPGFromBusiness; }
            set
            {
                if (_txtPGFromBusiness != null) _txtPGFromBusiness.TextChanged -= txtPGFromBusiness_TextChanged;
                _txtPGFromBusiness = value;
                if (_txtPGFromBusiness != null) _txtPGFromBusiness.TextChanged += txtPGFromBusiness_TextChanged;
            }
        }

        internal virtual Label Label251
        {
            get { return _Label251; }
            set { _Label251 = value; }
        }

        internal virtual Label Label250
        {
            get { return _Label250; }
            set { _Label250 = value; }
        }

        internal virtual Label Label249
        {
            get { return _Label249; }
            set { _Label249 = value; }
        }

        internal virtual Label Label142
        {
            get { return _Label142; }
            set { _Label142 = value; }
        }

        internal virtual Label Label36
        {
            get { return _Label36; }
            set { _Label36 = value; }
        }

        /// <summary>
        /// The rate box shares txtSTCG15Per_TextChanged with both short-term gain boxes. Changing
        /// the rate therefore runs the same handler as changing either amount.
        /// </summary>
        internal virtual TextBox txtSTGCAppRate
        {
            get { return _txtSTGCAppRate; }
            set
            {
                // Detach before reassigning, following the same order as the other wired setters.
                if (_txtSTGCAppRate != null) _txtSTGCAppRate.TextChanged -= txtSTCG15Per_TextChanged;
                _txtSTGCAppRate = value;
                if (_txtSTGCAppRate != null) _txtSTGCAppRate.TextChanged += txtSTCG15Per_TextChanged;
            }
        }

        internal virtual Label Label222
        {
            get { return _Label222; }
            set { _Label222 = value; }
        }

        internal virtual Label Label37
        {
            get { return _Label37; }
            set { _Label37 = value; }
        }

        internal virtual Label Label44
        {
            get { return _Label44; }
            set { _Label44 = value; }
        }

        internal virtual Label Label45
        {
            get { return _Label45; }
            set { _Label45 = value; }
        }

        internal virtual Label Label46
        {
            get { return _Label46; }
            set { _Label46 = value; }
        }

        internal virtual Label Label47
        {
            get { return _Label47; }
            set { _Label47 = value; }
        }

        internal virtual Label Label48
        {
            get { return _Label48; }
            set { _Label48 = value; }
        }

        internal virtual Label Label49
        {
            get { return _Label49; }
            set { _Label49 = value; }
        }

        internal virtual Label Label50
        {
            get { return _Label50; }
            set { _Label50 = value; }
        }

        /// <summary>
        /// One of three boxes on txtHPIncome_TextChanged, together with the business-income box and
        /// the capital-gains-income box.
        /// </summary>
        internal virtual TextBox txtHPIncome
        {
            get { return _txtHPIncome; }
            set
            {
                // Null-guarded removal, so the first assignment, when nothing is stored yet, does
                // not throw.
                if (_txtHPIncome != null) _txtHPIncome.TextChanged -= txtHPIncome_TextChanged;
                _txtHPIncome = value;
                if (_txtHPIncome != null) _txtHPIncome.TextChanged += txtHPIncome_TextChanged;
            }
        }

        /// <summary>
        /// Both short-term gain boxes and the rate box raise txtSTCG15Per_TextChanged. Editing
        /// txtSTCG30Per runs the handler named after txtSTCG15Per.
        /// </summary>
        internal virtual TextBox txtSTCG15Per
        {
            get { return _txtSTCG15Per; }
            set
            {
                if (_txtSTCG15Per != null) _txtSTCG15Per.TextChanged -= txtSTCG15Per_TextChanged;
                _txtSTCG15Per = value;
                if (_txtSTCG15Per != null) _txtSTCG15Per.TextChanged += txtSTCG15Per_TextChanged;
            }
        }

        /// <summary>
        /// Wired to txtSTCG15Per_TextChanged, not to a handler of its own; replacing this control
        /// moves that subscription.
        /// </summary>
        internal virtual TextBox txtSTCG30Per
        {
            get { return _txtSTCG30Per; }
            set
            {
                if (_txtSTCG30Per != null) _txtSTCG30Per.TextChanged -= txtSTCG15Per_TextChanged;
                _txtSTCG30Per = value;
                if (_txtSTCG30Per != null) _txtSTCG30Per.TextChanged += txtSTCG15Per_TextChanged;
            }
        }

        /// <summary>
        /// txtTotalSTCG_TextChanged fires for both this box and txtLTCG. A change in either the
        /// short-term total or the long-term box runs the same handler.
        /// </summary>
        internal virtual TextBox txtTotalSTCG
        {
            get { return _txtTotalSTCG; }
            set
            {
                // Remove, store, then add: the same three steps every wired setter here performs,
                // in that order.
                if (_txtTotalSTCG != null) _txtTotalSTCG.TextChanged -= txtTotalSTCG_TextChanged;
                _txtTotalSTCG = value;
                if (_txtTotalSTCG != null) _txtTotalSTCG.TextChanged += txtTotalSTCG_TextChanged;
            }
        }

        /// <summary>
        /// The two long-term gain boxes share txtLTCG15Per_TextChanged. txtLTCG itself is in the
        /// txtTotalSTCG_TextChanged group instead.
        /// </summary>
        internal virtual TextBox txtLTCG15Per
        {
            get { return _txtLTCG15Per; }
            set
            {
                if (_txtLTCG15Per != null) _txtLTCG15Per.TextChanged -= txtLTCG15Per_TextChanged;
                _txtLTCG15Per = value;
                if (_txtLTCG15Per != null) _txtLTCG15Per.TextChanged += txtLTCG15Per_TextChanged;
            }
        }

        /// <summary>
        /// Editing txtLTCG20Per runs txtLTCG15Per_TextChanged, so both long-term boxes reach the
        /// same handler.
        /// </summary>
        internal virtual TextBox txtLTCG20Per
        {
            get { return _txtLTCG20Per; }
            set
            {
                if (_txtLTCG20Per != null) _txtLTCG20Per.TextChanged -= txtLTCG15Per_TextChanged;
                _txtLTCG20Per = value;
                if (_txtLTCG20Per != null) _txtLTCG20Per.TextChanged += txtLTCG15Per_TextChanged;
            }
        }

        /// <summary>
        /// Despite its long-term name, this box is wired to txtTotalSTCG_TextChanged. It shares
        /// that handler with txtTotalSTCG, not with the other two long-term boxes.
        /// </summary>
        internal virtual TextBox txtLTCG
        {
            get { return _txtLTCG; }
            set
            {
                // The guard skips removal when the field is null. After the swap, only the newly
                // stored box raises the handler.
                if (_txtLTCG != null) _txtLTCG.TextChanged -= txtTotalSTCG_TextChanged;
                _txtLTCG = value;
                if (_txtLTCG != null) _txtLTCG.TextChanged += txtTotalSTCG_TextChanged;
            }
        }

        /// <summary>
        /// Joins txtBusinessIncome and txtHPIncome on txtHPIncome_TextChanged. Assigning null here
        /// detaches that handler from this box without affecting the other two.
        /// </summary>
        internal virtual TextBox txtCGIncome
        {
            get { return _txtCGIncome; }
            set
            {
                if (_txtCGIncome != null) _txtCGIncome.TextChanged -= txtHPIncome_TextChanged;
                _txtCGIncome = value;
                if (_txtCGIncome != null) _txtCGIncome.TextChanged += txtHPIncome_TextChanged;
            }
        }
    }
}
