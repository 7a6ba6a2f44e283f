/*
 * Exposes the form's controls through properties whose setters keep event subscriptions attached
 * to whichever control instance currently sits in each slot. Every property reads and writes a
 * private backing field. For controls with handlers, the setter removes those handlers from the
 * control being replaced, stores the new value, then adds the same handlers to it, so the form's
 * handler methods follow the control rather than the field. Setters carry
 * MethodImplOptions.Synchronized, so each one locks on the form instance while it runs; getters
 * read the field without a lock. Several controls route events to handlers named after another
 * control, and one text box chains three TextChanged handlers.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using ElveTra.My;


namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {

        /// <summary>
        /// Backs the text box held in _txtTotalCGSTCG. Its TextChanged is wired to
        /// txtTotalLTCG_TextChanged, not to a handler named after this control, so any change to
        /// its text runs that method.
        /// </summary>
        internal virtual TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            // Synchronized on an instance member locks on this form object. Two threads therefore
            // cannot interleave the detach, store and attach steps of this setter, or of any other
            // synchronized setter on the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each call. Removal still finds the earlier
                // subscription because delegates with the same target object and method compare
                // equal.
                EventHandler _txtTotalLTCG_TextChanged = txtTotalLTCG_TextChanged;
                // Detaching from the outgoing control first means it stops calling into this form
                // once replaced. Example: assign box A, then box B; A ends with no handler and B
                // with one. Assign A twice; the handler is removed and re-added, so it is still
                // subscribed once, not twice.
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged -= _txtTotalLTCG_TextChanged;
                }

                // Assigning null leaves the field empty with nothing subscribed, because the null
                // check below skips the attach step.
                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged += _txtTotalLTCG_TextChanged;
                }
            }
        }

        /// <summary>
        /// Label slots have no event handlers, so the setter only stores the reference, yet it
        /// still takes the form lock like the wired setters.
        /// </summary>
        internal virtual Label Label127
        {
            get
            {
                return _Label127;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        internal virtual Label Label128
        {
            get
            {
                return _Label128;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        /// <summary>
        /// Edits to this box invoke txtAdvTaxPaid_TextChanged rather than a handler named after
        /// this control. A maintainer changing that method affects this box as well.
        /// </summary>
        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach sequence as the other wired text boxes, with one
                // handler moving from the old control to the new one.
                EventHandler _txtAdvTaxPaid_TextChanged = txtAdvTaxPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= _txtAdvTaxPaid_TextChanged;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += _txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label162
        {
            get
            {
                return _Label162;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
            }
        }

        /// <summary>
        /// No handlers are attached here, so assigning a different TextBox changes only the stored
        /// reference and moves no events.
        /// </summary>
        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        /// <summary>
        /// While a box is stored here, each TextChanged on it runs txtTotalTCS_TextChanged exactly
        /// once, because the setter removes before it adds.
        /// </summary>
        internal virtual TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _txtTotalTCS_TextChanged = txtTotalTCS_TextChanged;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= _txtTotalTCS_TextChanged;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += _txtTotalTCS_TextChanged;
                }
            }
        }

        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual Label Label176
        {
            get
            {
                return _Label176;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label176 = value;
            }
        }

        /// <summary>
        /// The single handler txtSITAXTotal_TextChanged moves from the old text box to the new one.
        /// The old box keeps no link back to this form.
        /// </summary>
        internal virtual TextBox txtSITAXTotal
        {
            get
            {
                return _txtSITAXTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _txtSITAXTotal_TextChanged = txtSITAXTotal_TextChanged;
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged -= _txtSITAXTotal_TextChanged;
                }

                _txtSITAXTotal = value;
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged += _txtSITAXTotal_TextChanged;
                }
            }
        }

        /// <summary>
        /// Only the grid's CellClick event, which uses FarPoint Spread's CellClickEventHandler
        /// delegate type, is wired here, to sprValidation_CellClick.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler _sprValidation_CellClick = sprValidation_CellClick;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= _sprValidation_CellClick;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += _sprValidation_CellClick;
                }
            }
        }

        /// <summary>
        /// Holds a sheet view stored separately from the sprValidation grid and carries no
        /// handlers. Replacing the grid leaves this field unchanged, and the reverse is also true.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        /// <summary>
        /// Seven handlers move as a set on every assignment. The remove block and the add block
        /// list the same delegates, so an event added to only one block would leave a stale or
        /// missing subscription.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each local captures its handler once, so the same delegate values serve both the
                // removal from the old grid and the addition to the new one.
                FarPoint.Win.Spread.AdvanceEventHandler _sprTDS26QB_Advance = sprTDS26QB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler _sprTDS26QB_Change = sprTDS26QB_Change;
                MouseEventHandler _sprTDS26QB_MouseDown = sprTDS26QB_MouseDown;
                EventHandler _sprTDS26QB_Enter = sprTDS26QB_Enter;
                EventHandler _sprTDS26QB_Leave = sprTDS26QB_Leave;
                FarPoint.Win.Spread.EditorNotifyEventHandler _sprTDS26QB_EditChange = sprTDS26QB_EditChange;
                FarPoint.Win.Spread.EditorNotifyEventHandler _sprTDS26QB_ComboCloseUp = sprTDS26QB_ComboCloseUp;
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance -= _sprTDS26QB_Advance;
                    // The next three lines cast to Control so that MouseDown, Enter and Leave bind
                    // to the events as declared on the Control base class.
                    _sprTDS26QB.Change -= _sprTDS26QB_Change;
                    ((Control)_sprTDS26QB).MouseDown -= _sprTDS26QB_MouseDown;
                    ((Control)_sprTDS26QB).Enter -= _sprTDS26QB_Enter;
                    ((Control)_sprTDS26QB).Leave -= _sprTDS26QB_Leave;
                    _sprTDS26QB.EditChange -= _sprTDS26QB_EditChange;
                    _sprTDS26QB.ComboCloseUp -= _sprTDS26QB_ComboCloseUp;
                }

                // The field changes only between the two blocks. The first block therefore always
                // sees the outgoing grid and the second block the incoming one.
                _sprTDS26QB = value;
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance += _sprTDS26QB_Advance;
                    _sprTDS26QB.Change += _sprTDS26QB_Change;
                    ((Control)_sprTDS26QB).MouseDown += _sprTDS26QB_MouseDown;
                    ((Control)_sprTDS26QB).Enter += _sprTDS26QB_Enter;
                    ((Control)_sprTDS26QB).Leave += _sprTDS26QB_Leave;
                    _sprTDS26QB.EditChange += _sprTDS26QB_EditChange;
                    _sprTDS26QB.ComboCloseUp += _sprTDS26QB_ComboCloseUp;
                }
            }
        }

        /// <summary>
        /// Sheet view for the sprTDS26QB area, stored on its own with no events. The grid's Change
        /// and EditChange handlers are wired on the grid, not on this sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        /// <summary>
        /// TextChanged here is wired to txtTotalTDS16_TextChanged, so edits in this box run that
        /// handler rather than one named after the box.
        /// </summary>
        internal virtual TextBox txtSellerTDS
        {
            get
            {
                return _txtSellerTDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only one delegate is built, so the box gains or loses exactly that one
                // subscription on each assignment.
                EventHandler _txtTotalTDS16_TextChanged = txtTotalTDS16_TextChanged;
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged -= _txtTotalTDS16_TextChanged;
                }

                _txtSellerTDS = value;
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged += _txtTotalTDS16_TextChanged;
                }
            }
        }

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        /// <summary>
        /// Clicks and hovering on this picture box run picValidateXML_Click and
        /// picValidateXML_MouseEnter. The property and field names say Json, while the handlers
        /// keep the XML names.
        /// </summary>
        internal virtual PictureBox picValidateJson
        {
            get
            {
                return _picValidateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _picValidateXML_Click = picValidateXML_Click;
                EventHandler _picValidateXML_MouseEnter = picValidateXML_MouseEnter;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= _picValidateXML_Click;
                    _picValidateJson.MouseEnter -= _picValidateXML_MouseEnter;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += _picValidateXML_Click;
                    _picValidateJson.MouseEnter += _picValidateXML_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter are moved together, so a replaced picture box stops responding to
        /// both the click action and the hover action at once.
        /// </summary>
        internal virtual PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicPrint_Click = PicPrint_Click;
                EventHandler _PicPrint_MouseEnter = PicPrint_MouseEnter;
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= _PicPrint_Click;
                    _PicPrint.MouseEnter -= _PicPrint_MouseEnter;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += _PicPrint_Click;
                    _PicPrint.MouseEnter += _PicPrint_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Same paired Click and MouseEnter wiring as the other picture-box actions, with handlers
        /// named after this control.
        /// </summary>
        internal virtual PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicFillFrmComputation_Click = PicFillFrmComputation_Click;
                EventHandler _PicFillFrmComputation_MouseEnter = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= _PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter -= _PicFillFrmComputation_MouseEnter;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += _PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter += _PicFillFrmComputation_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Both handlers move as a pair. Removing only one of them would leave the outgoing picture
        /// box still calling the other.
        /// </summary>
        internal virtual PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicValidateData_Click = PicValidateData_Click;
                EventHandler _PicValidateData_MouseEnter = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= _PicValidateData_Click;
                    _PicValidateData.MouseEnter -= _PicValidateData_MouseEnter;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += _PicValidateData_Click;
                    _PicValidateData.MouseEnter += _PicValidateData_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Paired Click and MouseEnter wiring. Setting null detaches both handlers from the old
        /// picture box and attaches nothing.
        /// </summary>
        internal virtual PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicUploadReturn_Click = PicUploadReturn_Click;
                EventHandler _PicUploadReturn_MouseEnter = PicUploadReturn_MouseEnter;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= _PicUploadReturn_Click;
                    _PicUploadReturn.MouseEnter -= _PicUploadReturn_MouseEnter;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += _PicUploadReturn_Click;
                    _PicUploadReturn.MouseEnter += _PicUploadReturn_MouseEnter;
                }
            }
        }

        internal virtual PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Wired to handlers named PicImportXML_Click and PicImportXML_MouseEnter, although
                // the control itself is named PicImportJson.
                EventHandler _PicImportXML_Click = PicImportXML_Click;
                EventHandler _PicImportXML_MouseEnter = PicImportXML_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= _PicImportXML_Click;
                    _PicImportJson.MouseEnter -= _PicImportXML_MouseEnter;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += _PicImportXML_Click;
                    _PicImportJson.MouseEnter += _PicImportXML_MouseEnter;
                }
            }
        }

        internal virtual PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicGenerateJson_Click = PicGenerateJson_Click;
                // This slot mixes names: Click goes to PicGenerateJson_Click, while MouseEnter
                // goes to PicGenerateXML_MouseEnter.
                EventHandler _PicGenerateXML_MouseEnter = PicGenerateXML_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= _PicGenerateJson_Click;
                    _PicGenerateJson.MouseEnter -= _PicGenerateXML_MouseEnter;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += _PicGenerateJson_Click;
                    _PicGenerateJson.MouseEnter += _PicGenerateXML_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Paired Click and MouseEnter wiring, following the same remove, store, add order as the
        /// other action images.
        /// </summary>
        internal virtual PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicPreview_Click = PicPreview_Click;
                EventHandler _PicPreview_MouseEnter = PicPreview_MouseEnter;
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= _PicPreview_Click;
                    _PicPreview.MouseEnter -= _PicPreview_MouseEnter;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += _PicPreview_Click;
                    _PicPreview.MouseEnter += _PicPreview_MouseEnter;
                }
            }
        }

        /// <summary>
        /// Paired Click and MouseEnter wiring. Both delegates are built before the null check, so
        /// the same values serve removal and addition.
        /// </summary>
        internal virtual PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _PicSave_Click = PicSave_Click;
                EventHandler _PicSave_MouseEnter = PicSave_MouseEnter;
                if (_PicSave != null)
                {
                    _PicSave.Click -= _PicSave_Click;
                    _PicSave.MouseEnter -= _PicSave_MouseEnter;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += _PicSave_Click;
                    _PicSave.MouseEnter += _PicSave_MouseEnter;
                }
            }
        }

        /// <summary>
        /// The text boxes, the check box and the masked box from here through mskNoticeDate have no
        /// handlers. Their setters only store the reference, under the form lock.
        /// </summary>
        internal virtual TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        internal virtual CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        /// <summary>
        /// A MaskedTextBox slot with no events. Reassigning it swaps the reference only.
        /// </summary>
        internal virtual MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        internal virtual Label Label204
        {
            get
            {
                return _Label204;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label204 = value;
            }
        }

        /// <summary>
        /// Only Change is subscribed on this grid, so sprCGSetOffLOsses_Change is the single
        /// handler that moves with it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler _sprCGSetOffLOsses_Change = sprCGSetOffLOsses_Change;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= _sprCGSetOffLOsses_Change;
                }

                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += _sprCGSetOffLOsses_Change;
                }
            }
        }

        /// <summary>
        /// Separate sheet view with no events. Assigning a new grid above does not replace this
        /// sheet reference.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Here MouseEnter is removed and added before Click. Each event keeps its own
                // handler list, so the order between the two events does not change which handler
                // fires.
                EventHandler _PicNonEReturnAckno_MouseEnter = PicNonEReturnAckno_MouseEnter;
                EventHandler _PicNonEReturnAckno_Click = PicNonEReturnAckno_Click;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter -= _PicNonEReturnAckno_MouseEnter;
                    _PicNonEReturnAckno.Click -= _PicNonEReturnAckno_Click;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter += _PicNonEReturnAckno_MouseEnter;
                    _PicNonEReturnAckno.Click += _PicNonEReturnAckno_Click;
                }
            }
        }

        /// <summary>
        /// Plain slot with no events; the setter stores the new TextBox reference and nothing else.
        /// </summary>
        internal virtual TextBox txtAadharNo
        {
            get
            {
                return _txtAadharNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharNo = value;
            }
        }

        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        internal virtual Label Label207
        {
            get
            {
                return _Label207;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        /// <summary>
        /// MouseDown is taken from the Control base class through the cast, while Advance is the
        /// grid's own event.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both locals are built on every call, including when the incoming value is null.
                // In that case only the removal from the old grid uses them.
                MouseEventHandler _sprSchBA_MouseDown = sprSchBA_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler _sprSchBA_Advance = sprSchBA_Advance;
                if (_sprSchBA != null)
                {
                    ((Control)_sprSchBA).MouseDown -= _sprSchBA_MouseDown;
                    _sprSchBA.Advance -= _sprSchBA_Advance;
                }

                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    ((Control)_sprSchBA).MouseDown += _sprSchBA_MouseDown;
                    _sprSchBA.Advance += _sprSchBA_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet view paired by name with sprSchBA but stored independently, with no subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Six handlers move with this grid on each assignment: two grid-specific events, three
        /// Control events reached through casts, and Advance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler names differ in case: sprOs2_ComboCloseUp, spros2_Change and sprOS2_
                // for the rest. C# is case-sensitive, so each local refers to exactly the method
                // spelled that way.
                FarPoint.Win.Spread.EditorNotifyEventHandler _sprOs2_ComboCloseUp = sprOs2_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler _spros2_Change = spros2_Change;
                MouseEventHandler _sprOS2_MouseDown = sprOS2_MouseDown;
                EventHandler _sprOS2_Leave = sprOS2_Leave;
                EventHandler _sprOS2_Enter = sprOS2_Enter;
                FarPoint.Win.Spread.AdvanceEventHandler _sprOS2_Advance = sprOS2_Advance;
                if (_sprOS2 != null)
                {
                    _sprOS2.ComboCloseUp -= _sprOs2_ComboCloseUp;
                    _sprOS2.Change -= _spros2_Change;
                    ((Control)_sprOS2).MouseDown -= _sprOS2_MouseDown;
                    ((Control)_sprOS2).Leave -= _sprOS2_Leave;
                    ((Control)_sprOS2).Enter -= _sprOS2_Enter;
                    // Advance is removed last here and added last below. Every event that is
                    // removed has a matching add.
                    _sprOS2.Advance -= _sprOS2_Advance;
                }

                _sprOS2 = value;
                if (_sprOS2 != null)
                {
                    _sprOS2.ComboCloseUp += _sprOs2_ComboCloseUp;
                    _sprOS2.Change += _spros2_Change;
                    ((Control)_sprOS2).MouseDown += _sprOS2_MouseDown;
                    ((Control)_sprOS2).Leave += _sprOS2_Leave;
                    ((Control)_sprOS2).Enter += _sprOS2_Enter;
                    _sprOS2.Advance += _sprOS2_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet view for sprOS2, held separately. Its setter stores the value with no event work.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get
            {
                return _sprOS2_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOS2_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label slots need no handler bookkeeping. Only the stored reference changes.
        /// </summary>
        internal virtual Label Label209
        {
            get
            {
                return _Label209;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label209 = value;
            }
        }

        internal virtual Label Label234
        {
            get
            {
                return _Label234;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label234 = value;
            }
        }

        /// <summary>
        /// Three handlers share this box's TextChanged. Each edit runs
        /// txtWinningFromLotteries_TextChanged, then txtOtherGrossIncome_TextChanged, then
        /// txtDTAA_TextChanged, in the order they are added below.
        /// </summary>
        internal virtual TextBox txtDTAA
        {
            get
            {
                return _txtDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _txtWinningFromLotteries_TextChanged = txtWinningFromLotteries_TextChanged;
                EventHandler _txtOtherGrossIncome_TextChanged = txtOtherGrossIncome_TextChanged;
                EventHandler _txtDTAA_TextChanged = txtDTAA_TextChanged;
                if (_txtDTAA != null)
                {
                    // Removal uses the same three delegates, so reassigning the box leaves the old
                    // one with none of them and the new one with each exactly once.
                    _txtDTAA.TextChanged -= _txtWinningFromLotteries_TextChanged;
                    _txtDTAA.TextChanged -= _txtOtherGrossIncome_TextChanged;
                    _txtDTAA.TextChanged -= _txtDTAA_TextChanged;
                }

                _txtDTAA = value;
                if (_txtDTAA != null)
                {
                    // Add order sets invocation order. Reordering these three lines changes which
                    // handler sees each text change first.
                    _txtDTAA.TextChanged += _txtWinningFromLotteries_TextChanged;
                    _txtDTAA.TextChanged += _txtOtherGrossIncome_TextChanged;
                    _txtDTAA.TextChanged += _txtDTAA_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtNetAgriIncome_TextChanged follows the control through reassignment, and setting null
        /// detaches it from the outgoing box.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get
            {
                return _txtNetAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler _txtNetAgriIncome_TextChanged = txtNetAgriIncome_TextChanged;
                if (_txtNetAgriIncome != null)
                {
                    // Skipped when the field is still null, as on the first assignment, so there
                    // is nothing to unsubscribe then.
                    _txtNetAgriIncome.TextChanged -= _txtNetAgriIncome_TextChanged;
                }

                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged += _txtNetAgriIncome_TextChanged;
                }
            }
        }
    }
}
