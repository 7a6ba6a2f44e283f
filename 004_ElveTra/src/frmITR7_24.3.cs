/*
 * Exposes the form's controls through properties whose setters, when events are involved, unhook
 * this form's handler methods from the control currently stored and hook them onto the newly
 * assigned one. Assigning a control through these properties is what makes its clicks, mouse
 * entries, cell clicks, key presses and spreadsheet edits reach the form's handlers. Every setter
 * is marked Synchronized, so it runs under a lock on the form instance and one swap finishes
 * before another starts. Properties for controls with no events only store the value. Each
 * spreadsheet with a companion sheet property stores that sheet separately, with no wiring between
 * the two.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR7_24 : Form
{
    /// <summary>
    /// Assigning a button here moves the Click subscription for cmdDetailsOfCoOwner_Click from the
    /// previously stored button to the new one. Assigning null leaves no button wired to that
    /// handler.
    /// </summary>
    internal virtual Button cmdDetailsOfCoOwner
    {
        get
        {
            return _cmdDetailsOfCoOwner;
        }
        // Synchronized on an instance setter locks the form object itself. A concurrent assignment
        // to any of these properties therefore waits, and cannot interleave its detach and attach
        // steps with this one.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegate is built once and used for both removal and addition. Removal matches
            // by method and target, so the old button loses exactly this handler and any other
            // Click subscribers stay attached.
            EventHandler eventHandler = cmdDetailsOfCoOwner_Click;
            // The local shadows the property name and first holds the old button. Reading the
            // field directly avoids going back through the virtual getter.
            Button cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
            if (cmdDetailsOfCoOwner != null)
            {
                // Detaching before attaching keeps the subscription count at one. For example,
                // assigning the same button twice runs -= then += each time, so the count goes 1,
                // 0, 1 instead of climbing to 2 and firing the handler twice per click.
                cmdDetailsOfCoOwner.Click -= eventHandler;
            }

            // The field takes the new value only after the old button has been unhooked. The same
            // local is then reused to hold the new button for the attach step.
            _cmdDetailsOfCoOwner = value;
            cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
            // A null assignment skips this block, so the handler ends up attached to nothing.
            if (cmdDetailsOfCoOwner != null)
            {
                cmdDetailsOfCoOwner.Click += eventHandler;
            }
        }
    }

    /// <summary>
    /// Spreadsheet wrapper whose only wired event is CellClick, routed to sprValidation_CellClick.
    /// It uses the same detach-then-attach order as the button properties.
    /// </summary>
    internal virtual FpSpread sprValidation
    {
        get
        {
            return _sprValidation;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // CellClickEventHandler is the spreadsheet library's delegate type for CellClick. It
            // needs its own typed local because the plain EventHandler type would not match that
            // event.
            CellClickEventHandler cellClickHandler = sprValidation_CellClick;
            FpSpread spread = _sprValidation;
            if (spread != null)
            {
                spread.CellClick -= cellClickHandler;
            }

            _sprValidation = value;
            spread = _sprValidation;
            if (spread != null)
            {
                spread.CellClick += cellClickHandler;
            }
        }
    }

    /// <summary>
    /// The sheet has no events wired, so the setter only stores it. Assigning a sheet here does not
    /// attach it to sprValidation, and replacing sprValidation does not change this property.
    /// </summary>
    internal virtual SheetView sprValidation_Sheet1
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

    /// <summary>
    /// Stored with no handlers, so edits in this text box raise nothing on the form through this
    /// property.
    /// </summary>
    internal virtual TextBox txtTotInvestment_11_5
    {
        get
        {
            return _txtTotInvestment_11_5;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotInvestment_11_5 = value;
        }
    }

    /// <summary>
    /// TextChanged is routed to txtTotClosingBlc_TextChanged. In Windows Forms that event fires
    /// whenever Text changes, whether the user typed or code set the value, so the handler also
    /// runs on programmatic updates.
    /// </summary>
    internal virtual TextBox txtTotClosingBlc
    {
        get
        {
            return _txtTotClosingBlc;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // One delegate is shared by the remove and add steps, so the old text box loses
            // exactly the subscription the new one gains.
            EventHandler eventHandler = txtTotClosingBlc_TextChanged;
            TextBox txtTotClosingBlc = _txtTotClosingBlc;
            if (txtTotClosingBlc != null)
            {
                txtTotClosingBlc.TextChanged -= eventHandler;
            }

            _txtTotClosingBlc = value;
            txtTotClosingBlc = _txtTotClosingBlc;
            if (txtTotClosingBlc != null)
            {
                txtTotClosingBlc.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The tooltip component is only stored; nothing is wired here.
    /// </summary>
    internal virtual ToolTip ToolTip1
    {
        get
        {
            return _ToolTip1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _ToolTip1 = value;
        }
    }

    /// <summary>
    /// Two events are moved together: Click goes to picValidateJson_Click and MouseEnter goes to
    /// picValidateXML_MouseEnter. Either both are attached to a picture box or neither is.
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
            EventHandler eventHandler = picValidateJson_Click;
            // The MouseEnter delegate here is the method named for XML, and the same two delegates
            // are used in both the remove and add blocks. If one is renamed, both blocks must
            // change together or the old control keeps a stale subscription.
            EventHandler eventHandler2 = picValidateXML_MouseEnter;
            PictureBox picValidateJson = _picValidateJson;
            if (picValidateJson != null)
            {
                picValidateJson.Click -= eventHandler;
                picValidateJson.MouseEnter -= eventHandler2;
            }

            _picValidateJson = value;
            picValidateJson = _picValidateJson;
            if (picValidateJson != null)
            {
                picValidateJson.Click += eventHandler;
                // Click and MouseEnter are separate events, so the order in which they are added
                // has no effect on which handler runs first.
                picValidateJson.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Stored only; the label raises nothing to the form through this property.
    /// </summary>
    internal virtual Label lblFillFrom
    {
        get
        {
            return _lblFillFrom;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lblFillFrom = value;
        }
    }

    /// <summary>
    /// MouseEnter goes to PicPrint_MouseEnter and Click goes to PicPrint_Click. They are listed in
    /// the opposite order from most of the other picture boxes, but since they are different events
    /// this changes nothing.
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
            // Both handlers are built before the old picture box is touched, so removal and
            // addition use identical delegate instances.
            EventHandler eventHandler = PicPrint_MouseEnter;
            EventHandler eventHandler2 = PicPrint_Click;
            PictureBox picPrint = _PicPrint;
            if (picPrint != null)
            {
                picPrint.MouseEnter -= eventHandler;
                picPrint.Click -= eventHandler2;
            }

            _PicPrint = value;
            picPrint = _PicPrint;
            if (picPrint != null)
            {
                picPrint.MouseEnter += eventHandler;
                picPrint.Click += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicFillFrmComputation_Click and MouseEnter to
    /// PicFillFrmComputation_MouseEnter, using the same detach-then-attach order, so a reassignment
    /// never leaves the handlers doubled.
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
            EventHandler eventHandler = PicFillFrmComputation_Click;
            EventHandler eventHandler2 = PicFillFrmComputation_MouseEnter;
            PictureBox picFillFrmComputation = _PicFillFrmComputation;
            if (picFillFrmComputation != null)
            {
                picFillFrmComputation.Click -= eventHandler;
                picFillFrmComputation.MouseEnter -= eventHandler2;
            }

            _PicFillFrmComputation = value;
            picFillFrmComputation = _PicFillFrmComputation;
            if (picFillFrmComputation != null)
            {
                picFillFrmComputation.Click += eventHandler;
                picFillFrmComputation.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicValidateData_Click and MouseEnter to PicValidateData_MouseEnter. A null
    /// assignment unhooks both and leaves them attached to nothing.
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
            EventHandler eventHandler = PicValidateData_Click;
            EventHandler eventHandler2 = PicValidateData_MouseEnter;
            PictureBox picValidateData = _PicValidateData;
            if (picValidateData != null)
            {
                picValidateData.Click -= eventHandler;
                picValidateData.MouseEnter -= eventHandler2;
            }

            _PicValidateData = value;
            picValidateData = _PicValidateData;
            if (picValidateData != null)
            {
                picValidateData.Click += eventHandler;
                picValidateData.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicUploadReturn_Click and MouseEnter to PicUploadReturn_MouseEnter.
    /// Reassigning the same picture box nets one subscription per event.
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
            EventHandler eventHandler = PicUploadReturn_Click;
            EventHandler eventHandler2 = PicUploadReturn_MouseEnter;
            PictureBox picUploadReturn = _PicUploadReturn;
            if (picUploadReturn != null)
            {
                picUploadReturn.Click -= eventHandler;
                picUploadReturn.MouseEnter -= eventHandler2;
            }

            _PicUploadReturn = value;
            picUploadReturn = _PicUploadReturn;
            if (picUploadReturn != null)
            {
                picUploadReturn.Click += eventHandler;
                picUploadReturn.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicImportJson_Click, while MouseEnter goes to the method named
    /// PicImportXML_MouseEnter.
    /// </summary>
    internal virtual PictureBox PicImportJson
    {
        get
        {
            return _PicImportJson;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = PicImportJson_Click;
            // This delegate is reused in the remove block, so the XML-named handler is the one
            // taken off the old picture box as well.
            EventHandler eventHandler2 = PicImportXML_MouseEnter;
            PictureBox picImportJson = _PicImportJson;
            if (picImportJson != null)
            {
                picImportJson.Click -= eventHandler;
                picImportJson.MouseEnter -= eventHandler2;
            }

            _PicImportJson = value;
            picImportJson = _PicImportJson;
            if (picImportJson != null)
            {
                picImportJson.Click += eventHandler;
                picImportJson.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicGenerateJson_Click, while MouseEnter goes to the method named
    /// PicGenerateXML_MouseEnter.
    /// </summary>
    internal virtual PictureBox PicGenerateJson
    {
        get
        {
            return _PicGenerateJson;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = PicGenerateJson_Click;
            // The same XML-named delegate is used for removal and addition, keeping the two blocks
            // in step.
            EventHandler eventHandler2 = PicGenerateXML_MouseEnter;
            PictureBox picGenerateJson = _PicGenerateJson;
            if (picGenerateJson != null)
            {
                picGenerateJson.Click -= eventHandler;
                picGenerateJson.MouseEnter -= eventHandler2;
            }

            _PicGenerateJson = value;
            picGenerateJson = _PicGenerateJson;
            if (picGenerateJson != null)
            {
                picGenerateJson.Click += eventHandler;
                picGenerateJson.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Click goes to PicPreview_Click and MouseEnter to PicPreview_MouseEnter, following the same
    /// swap order as the other picture boxes.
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
            EventHandler eventHandler = PicPreview_Click;
            EventHandler eventHandler2 = PicPreview_MouseEnter;
            PictureBox picPreview = _PicPreview;
            if (picPreview != null)
            {
                picPreview.Click -= eventHandler;
                picPreview.MouseEnter -= eventHandler2;
            }

            _PicPreview = value;
            picPreview = _PicPreview;
            if (picPreview != null)
            {
                picPreview.Click += eventHandler;
                picPreview.MouseEnter += eventHandler2;
            }
        }
    }

    /// <summary>
    /// This is the only picture box here with three events. MouseHover, MouseEnter and Click each
    /// go to their own PicNonEReturnAckno handler.
    /// </summary>
    internal virtual PictureBox PicNonEReturnAckno
    {
        get
        {
            return _PicNonEReturnAckno;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // In Windows Forms, MouseEnter fires when the pointer first comes over the control and
            // MouseHover fires after it rests there. One visit can therefore run both handlers,
            // with MouseEnter first.
            EventHandler eventHandler = PicNonEReturnAckno_MouseHover;
            EventHandler eventHandler2 = PicNonEReturnAckno_MouseEnter;
            EventHandler eventHandler3 = PicNonEReturnAckno_Click;
            PictureBox picNonEReturnAckno = _PicNonEReturnAckno;
            if (picNonEReturnAckno != null)
            {
                picNonEReturnAckno.MouseHover -= eventHandler;
                picNonEReturnAckno.MouseEnter -= eventHandler2;
                picNonEReturnAckno.Click -= eventHandler3;
            }

            _PicNonEReturnAckno = value;
            picNonEReturnAckno = _PicNonEReturnAckno;
            if (picNonEReturnAckno != null)
            {
                picNonEReturnAckno.MouseHover += eventHandler;
                picNonEReturnAckno.MouseEnter += eventHandler2;
                picNonEReturnAckno.Click += eventHandler3;
            }
        }
    }

    /// <summary>
    /// The grid's Advance event goes to sprSchBA_Advance and MouseDown to sprSchBA_MouseDown. Both
    /// are detached from the old grid before the field changes.
    /// </summary>
    internal virtual FpSpread sprSchBA
    {
        get
        {
            return _sprSchBA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // AdvanceEventHandler and MouseEventHandler are distinct delegate types, so each event
            // needs its own typed local rather than a shared EventHandler.
            AdvanceEventHandler advanceHandler = sprSchBA_Advance;
            MouseEventHandler mouseDownHandler = sprSchBA_MouseDown;
            FpSpread spread = _sprSchBA;
            if (spread != null)
            {
                spread.Advance -= advanceHandler;
                spread.MouseDown -= mouseDownHandler;
            }

            _sprSchBA = value;
            spread = _sprSchBA;
            if (spread != null)
            {
                spread.Advance += advanceHandler;
                spread.MouseDown += mouseDownHandler;
            }
        }
    }

    /// <summary>
    /// Stored only, with no events. It is not tied to whichever grid sprSchBA currently holds.
    /// </summary>
    internal virtual SheetView sprSchBA_Sheet1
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
    /// Plain label holder with no wiring, like the other numbered labels in this part of the class.
    /// </summary>
    internal virtual Label Label634
    {
        get
        {
            return _Label634;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label634 = value;
        }
    }

    internal virtual Label Label646
    {
        get
        {
            return _Label646;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label646 = value;
        }
    }

    internal virtual Label Label647
    {
        get
        {
            return _Label647;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label647 = value;
        }
    }

    /// <summary>
    /// The combo box is stored with no SelectedIndexChanged or other handler wired, so selection
    /// changes raise nothing to the form through this property.
    /// </summary>
    internal virtual ComboBox cboYNOutsideIndia
    {
        get
        {
            return _cboYNOutsideIndia;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboYNOutsideIndia = value;
        }
    }

    internal virtual Label Label648
    {
        get
        {
            return _Label648;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label648 = value;
        }
    }

    /// <summary>
    /// The grid's MouseDown event goes to sprHouseProperty_MouseDown and its Change event to
    /// sprHouseProperty_Change, so both the pointer and edits to the house property grid reach the
    /// form.
    /// </summary>
    internal virtual FpSpread sprHouseProperty
    {
        get
        {
            return _sprHouseProperty;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            MouseEventHandler mouseDownHandler = sprHouseProperty_MouseDown;
            // ChangeEventHandler is the spreadsheet library's delegate for Change. Both typed
            // delegates are captured before the old grid is read, so the remove and add steps use
            // the same instances.
            ChangeEventHandler changeHandler = sprHouseProperty_Change;
            FpSpread spread = _sprHouseProperty;
            if (spread != null)
            {
                spread.MouseDown -= mouseDownHandler;
                spread.Change -= changeHandler;
            }

            _sprHouseProperty = value;
            spread = _sprHouseProperty;
            if (spread != null)
            {
                spread.MouseDown += mouseDownHandler;
                spread.Change += changeHandler;
            }
        }
    }

    /// <summary>
    /// Stored only; assigning a sheet here does not rewire sprHouseProperty.
    /// </summary>
    internal virtual SheetView sprHouseProperty_Sheet1
    {
        get
        {
            return _sprHouseProperty_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprHouseProperty_Sheet1 = value;
        }
    }

    /// <summary>
    /// The group box is stored only, with no wiring.
    /// </summary>
    internal virtual GroupBox grbTenant
    {
        get
        {
            return _grbTenant;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _grbTenant = value;
        }
    }

    /// <summary>
    /// Advance goes to sprTenantDetails_Advance and MouseDown to sprTenantDetails_MouseDown, with
    /// the same pairing as sprSchBA but using this grid's own handlers.
    /// </summary>
    internal virtual FpSpread sprTenantDetails
    {
        get
        {
            return _sprTenantDetails;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceHandler = sprTenantDetails_Advance;
            MouseEventHandler mouseDownHandler = sprTenantDetails_MouseDown;
            FpSpread spread = _sprTenantDetails;
            if (spread != null)
            {
                spread.Advance -= advanceHandler;
                spread.MouseDown -= mouseDownHandler;
            }

            _sprTenantDetails = value;
            spread = _sprTenantDetails;
            if (spread != null)
            {
                spread.Advance += advanceHandler;
                spread.MouseDown += mouseDownHandler;
            }
        }
    }

    /// <summary>
    /// Stored only, with no events.
    /// </summary>
    internal virtual SheetView sprTenantDetails_Sheet1
    {
        get
        {
            return _sprTenantDetails_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprTenantDetails_Sheet1 = value;
        }
    }

    /// <summary>
    /// Stored only, with no events.
    /// </summary>
    internal virtual GroupBox grpITR2CoOwnProperty
    {
        get
        {
            return _grpITR2CoOwnProperty;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _grpITR2CoOwnProperty = value;
        }
    }

    /// <summary>
    /// Only MouseDown is wired, to sprITR2CoOwnerProp_MouseDown. Edits on this grid raise no Change
    /// handler through this property.
    /// </summary>
    internal virtual FpSpread sprITR2CoOwnerProp
    {
        get
        {
            return _sprITR2CoOwnerProp;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            MouseEventHandler mouseDownHandler = sprITR2CoOwnerProp_MouseDown;
            FpSpread spread = _sprITR2CoOwnerProp;
            if (spread != null)
            {
                spread.MouseDown -= mouseDownHandler;
            }

            _sprITR2CoOwnerProp = value;
            spread = _sprITR2CoOwnerProp;
            if (spread != null)
            {
                spread.MouseDown += mouseDownHandler;
            }
        }
    }

    /// <summary>
    /// Stored only, with no events.
    /// </summary>
    internal virtual SheetView sprITR2CoOwnerProp_Sheet1
    {
        get
        {
            return _sprITR2CoOwnerProp_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2CoOwnerProp_Sheet1 = value;
        }
    }

    /// <summary>
    /// Click goes to btnTenantDetails_Click, using the same one-delegate remove-then-add sequence
    /// as cmdDetailsOfCoOwner.
    /// </summary>
    internal virtual Button btnTenantDetails
    {
        get
        {
            return _btnTenantDetails;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = btnTenantDetails_Click;
            Button btnTenantDetails = _btnTenantDetails;
            if (btnTenantDetails != null)
            {
                btnTenantDetails.Click -= eventHandler;
            }

            _btnTenantDetails = value;
            btnTenantDetails = _btnTenantDetails;
            if (btnTenantDetails != null)
            {
                btnTenantDetails.Click += eventHandler;
            }
        }
    }

    /// <summary>
    /// This grid has no events wired, unlike the other grids here, so its setter just stores the
    /// value.
    /// </summary>
    internal virtual FpSpread sprSchAMTC15
    {
        get
        {
            return _sprSchAMTC15;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchAMTC15 = value;
        }
    }

    /// <summary>
    /// Stored only, with no events.
    /// </summary>
    internal virtual SheetView sprSchAMTC15_Sheet1
    {
        get
        {
            return _sprSchAMTC15_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchAMTC15_Sheet1 = value;
        }
    }

    /// <summary>
    /// Five events are moved as one unit: Advance, ComboCloseUp, KeyDown, KeyUp and MouseDown. Each
    /// removal in the first block has a matching addition in the second, in the same order.
    /// </summary>
    internal virtual FpSpread sprITR2SchdFSI
    {
        get
        {
            return _sprITR2SchdFSI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceHandler = sprITR2SchdFSI_Advance;
            // The ComboCloseUp handler wired here is the method named
            // sprITR2SchdFSI_ComboCloseUp1. Its EditorNotifyEventHandler type is the library's
            // delegate for that event.
            EditorNotifyEventHandler comboCloseUpHandler = sprITR2SchdFSI_ComboCloseUp1;
            KeyEventHandler keyDownHandler = sprITR2SchdFSI_KeyDown;
            // KeyDown and KeyUp share the KeyEventHandler type but are separate delegates for
            // separate methods. A single key press can therefore reach both, with KeyDown first.
            KeyEventHandler keyUpHandler = sprITR2SchdFSI_KeyUp;
            MouseEventHandler mouseDownHandler = sprITR2SchdFSI_MouseDown;
            FpSpread spread = _sprITR2SchdFSI;
            if (spread != null)
            {
                spread.Advance -= advanceHandler;
                spread.ComboCloseUp -= comboCloseUpHandler;
                spread.KeyDown -= keyDownHandler;
                spread.KeyUp -= keyUpHandler;
                spread.MouseDown -= mouseDownHandler;
            }

            _sprITR2SchdFSI = value;
            spread = _sprITR2SchdFSI;
            if (spread != null)
            {
                spread.Advance += advanceHandler;
                spread.ComboCloseUp += comboCloseUpHandler;
                spread.KeyDown += keyDownHandler;
                spread.KeyUp += keyUpHandler;
                spread.MouseDown += mouseDownHandler;
            }
        }
    }

    internal virtual SheetView sprITR2SchdFSI_Sheet1
    {
        get
        {
            return _sprITR2SchdFSI_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchdFSI_Sheet1 = value;
        }
    }

    /// <summary>
    /// Six events are moved together: Advance, Change, ComboCloseUp, KeyDown, KeyUp and MouseDown.
    /// Of the grids with key handlers, this is the only one that also wires Change, so cell edits
    /// on it reach the form.
    /// </summary>
    internal virtual FpSpread sprITR2SchdTR
    {
        get
        {
            return _sprITR2SchdTR;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceHandler = sprITR2SchdTR_Advance;
            // Change goes to sprITR2SchdTR_Change. All six delegates are created before anything
            // is detached, so the add block reuses the exact instances the remove block took off.
            ChangeEventHandler changeHandler = sprITR2SchdTR_Change;
            EditorNotifyEventHandler comboCloseUpHandler = sprITR2SchdTR_ComboCloseUp;
            KeyEventHandler keyDownHandler = sprITR2SchdTR_KeyDown;
            KeyEventHandler keyUpHandler = sprITR2SchdTR_KeyUp;
            MouseEventHandler mouseDownHandler = sprITR2SchdTR_MouseDown;
            FpSpread spread = _sprITR2SchdTR;
            if (spread != null)
            {
                spread.Advance -= advanceHandler;
                spread.Change -= changeHandler;
                spread.ComboCloseUp -= comboCloseUpHandler;
                spread.KeyDown -= keyDownHandler;
                spread.KeyUp -= keyUpHandler;
                spread.MouseDown -= mouseDownHandler;
            }

            _sprITR2SchdTR = value;
            spread = _sprITR2SchdTR;
            if (spread != null)
            {
                spread.Advance += advanceHandler;
                spread.Change += changeHandler;
                spread.ComboCloseUp += comboCloseUpHandler;
                spread.KeyDown += keyDownHandler;
                spread.KeyUp += keyUpHandler;
                spread.MouseDown += mouseDownHandler;
            }
        }
    }

    /// <summary>
    /// Stored only, with no events.
    /// </summary>
    internal virtual SheetView sprITR2SchdTR_Sheet1
    {
        get
        {
            return _sprITR2SchdTR_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchdTR_Sheet1 = value;
        }
    }

    /// <summary>
    /// Seven events are moved, the most of any property here. Besides the same five as
    /// sprITR2SchdFSI, it also wires Enter and Leave.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAG
    {
        get
        {
            return _sprITR2SchFAG;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceHandler = sprITR2SchFAG_Advance;
            EditorNotifyEventHandler comboCloseUpHandler = sprITR2SchFAG_ComboCloseUp;
            KeyEventHandler keyDownHandler = sprITR2SchFAG_KeyDown;
            KeyEventHandler keyUpHandler = sprITR2SchFAG_KeyUp;
            MouseEventHandler mouseDownHandler = sprITR2SchFAG_MouseDown;
            // Enter and Leave are the standard focus events and go to the methods named
            // sprSchITR2FAG_Enter and sprSchITR2FAG_Leave. These names put the words in a
            // different order from the property name, so search for those exact names when tracing
            // focus behaviour.
            EventHandler enterHandler = sprSchITR2FAG_Enter;
            EventHandler leaveHandler = sprSchITR2FAG_Leave;
            FpSpread spread = _sprITR2SchFAG;
            if (spread != null)
            {
                spread.Advance -= advanceHandler;
                spread.ComboCloseUp -= comboCloseUpHandler;
                spread.KeyDown -= keyDownHandler;
                spread.KeyUp -= keyUpHandler;
                spread.MouseDown -= mouseDownHandler;
                spread.Enter -= enterHandler;
                spread.Leave -= leaveHandler;
            }

            _sprITR2SchFAG = value;
            spread = _sprITR2SchFAG;
            if (spread != null)
            {
                spread.Advance += advanceHandler;
                spread.ComboCloseUp += comboCloseUpHandler;
                spread.KeyDown += keyDownHandler;
                spread.KeyUp += keyUpHandler;
                spread.MouseDown += mouseDownHandler;
                spread.Enter += enterHandler;
                spread.Leave += leaveHandler;
            }
        }
    }

    /// <summary>
    /// Stored only; assigning a sheet here does not move any of the seven handlers attached to
    /// sprITR2SchFAG.
    /// </summary>
    internal virtual SheetView sprITR2SchFAG_Sheet1
    {
        get
        {
            return _sprITR2SchFAG_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAG_Sheet1 = value;
        }
    }

    /// <summary>
    /// Plain label holder with no wiring.
    /// </summary>
    internal virtual Label Label624
    {
        get
        {
            return _Label624;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label624 = value;
        }
    }
}
