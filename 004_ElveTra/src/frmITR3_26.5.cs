/*
 * Exposes the form's grids, their sheet views, a group box, labels, text boxes, a picture box and
 * context-menu items as properties over private backing fields. For controls that drive behaviour,
 * the setter keeps the form's event handlers attached to whichever instance is currently stored.
 * Each such setter unsubscribes the handlers from the old control, stores the new one, then
 * subscribes the same handlers to it, so replacing or clearing a control never leaves the old one
 * calling into the form. Plain properties only read and write their field. Every setter locks on
 * the form instance; no getter does.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3_26 : global::System.Windows.Forms.Form
{
    /// <summary>
    /// Plain storage for a sheet view: no events are wired, and the getter and setter touch only
    /// the backing field.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
    {
        get
        {
            return _sprTenantDetails_Sheet1;
        }
        // Synchronized on an instance member locks on the form object for the whole set, so two
        // threads assigning at once are serialized. The getter takes no lock, so a reader on
        // another thread may see either the old or the new value.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprTenantDetails_Sheet1 = value;
        }
    }

    /// <summary>
    /// Group box held with no event wiring; replacing it changes only the field.
    /// </summary>
    internal virtual global::System.Windows.Forms.GroupBox grpITR2CoOwnProperty
    {
        get
        {
            return _grpITR2CoOwnProperty;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _grpITR2CoOwnProperty = value;
        }
    }

    /// <summary>
    /// Grid whose Advance and MouseDown events are routed to the form. The setter moves both
    /// subscriptions to the new grid.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
    {
        get
        {
            return _sprITR2CoOwnerProp;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // Both handler delegates are built once at the top and used for both removal and
            // addition. A fresh delegate for the same instance method on the same form compares
            // equal to the one subscribed earlier, which is what lets the later -= find and remove
            // it.
            global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2CoOwnerProp_Advance;
            global::System.Windows.Forms.MouseEventHandler value3 = sprITR2CoOwnerProp_MouseDown;
            // The current field is copied into a local before it is overwritten. If the field were
            // replaced first, the old grid could no longer be reached to detach, and it would keep
            // raising events into the form.
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2CoOwnerProp;
            // Null on the first assignment or after an earlier assignment of null, in which case
            // there is nothing to detach.
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.MouseDown -= value3;
            }
            _sprITR2CoOwnerProp = value;
            // The field is read back so the subscriptions land on exactly what was stored.
            fpSpread = _sprITR2CoOwnerProp;
            // Assigning null leaves the form with no subscriptions on this grid. Assigning the
            // same grid again removes and re-adds each handler, so it still ends with one
            // subscription per event rather than two.
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.MouseDown += value3;
            }
        }
    }

    /// <summary>
    /// Sheet view kept separately from its grid property. The grid setter does not touch this
    /// field, so the two stay in step only if both are assigned.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
    {
        get
        {
            return _sprITR2CoOwnerProp_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2CoOwnerProp_Sheet1 = value;
        }
    }

    /// <summary>
    /// Grid with the most wiring here besides sprITR2SchdFSI: seven events covering navigation,
    /// combo close-up, key and mouse input, and focus entry and exit.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAG
    {
        get
        {
            return _sprITR2SchFAG;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // Seven delegates are prepared up front so the removal block and the addition block
            // use identical handler pairs.
            global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAG_Advance;
            global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAG_ComboCloseUp;
            global::System.Windows.Forms.KeyEventHandler value4 = sprITR2SchFAG_KeyDown;
            global::System.Windows.Forms.KeyEventHandler value5 = sprITR2SchFAG_KeyUp;
            global::System.Windows.Forms.MouseEventHandler value6 = sprITR2SchFAG_MouseDown;
            global::System.EventHandler value7 = sprITR2SchFAG_Enter;
            global::System.EventHandler value8 = sprITR2SchFAG_Leave;
            // Removal happens in the same order as addition. Each event is independent, so the
            // order affects nothing except readability.
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchFAG;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                // After this block the old grid, if any, raises none of the seven events into the
                // form, even if it stays alive elsewhere.
                fpSpread.Leave -= value8;
            }
            _sprITR2SchFAG = value;
            fpSpread = _sprITR2SchFAG;
            if (fpSpread != null)
            {
                // Multicast events invoke subscribers in the order they were added. Re-adding here
                // places the form's handler after any handlers that other code attached to the new
                // grid earlier.
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                // Leave is wired alongside Enter, so focus changes on this grid reach the form
                // both ways.
                fpSpread.Leave += value8;
            }
        }
    }

    /// <summary>
    /// Grid with seven handlers, like sprITR2SchFAG, but it swaps focus events for MouseMove and
    /// EditChange. MouseMove fires repeatedly as the pointer crosses the grid, so its handler runs
    /// far more often than the others.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
    {
        get
        {
            return _sprITR2SchdFSI;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.Windows.Forms.MouseEventHandler value2 = sprITR2SchdFSI_MouseMove;
            global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprITR2SchdFSI_Advance;
            global::FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprITR2SchdFSI_ComboCloseUp;
            global::System.Windows.Forms.KeyEventHandler value5 = sprITR2SchdFSI_KeyDown;
            global::System.Windows.Forms.KeyEventHandler value6 = sprITR2SchdFSI_KeyUp;
            global::System.Windows.Forms.MouseEventHandler value7 = sprITR2SchdFSI_MouseDown;
            // EditChange is raised while a cell is being edited, before the edit is committed, so
            // its handler sees in-progress text.
            global::FarPoint.Win.Spread.EditorNotifyEventHandler value8 = sprITR2SchdFSI_EditChange;
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchdFSI;
            if (fpSpread != null)
            {
                // Detaches the mouse-move handler first. From here on, pointer movement over the
                // old grid no longer reaches the form.
                fpSpread.MouseMove -= value2;
                fpSpread.Advance -= value3;
                fpSpread.ComboCloseUp -= value4;
                fpSpread.KeyDown -= value5;
                fpSpread.KeyUp -= value6;
                fpSpread.MouseDown -= value7;
                fpSpread.EditChange -= value8;
            }
            // The field changes only after all seven handlers are off the old grid. A reader on
            // another thread could still see the old value until this line runs.
            _sprITR2SchdFSI = value;
            fpSpread = _sprITR2SchdFSI;
            if (fpSpread != null)
            {
                // The same seven delegates built above are re-added, so a later reassignment can
                // remove each one by equality.
                fpSpread.MouseMove += value2;
                fpSpread.Advance += value3;
                fpSpread.ComboCloseUp += value4;
                fpSpread.KeyDown += value5;
                fpSpread.KeyUp += value6;
                fpSpread.MouseDown += value7;
                // Once EditChange is attached, typing in the new grid's cells reaches the form
                // immediately.
                fpSpread.EditChange += value8;
            }
        }
    }

    /// <summary>
    /// Sheet view for sprITR2SchdFSI's data, stored with no wiring. Changing the grid does not
    /// change this reference.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
    {
        get
        {
            return _sprITR2SchdFSI_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchdFSI_Sheet1 = value;
        }
    }

    /// <summary>
    /// Context menu held without any event wiring at this level. Item clicks are handled through
    /// the item properties that follow.
    /// </summary>
    internal virtual global::System.Windows.Forms.ContextMenuStrip mnuOption
    {
        get
        {
            return _mnuOption;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _mnuOption = value;
        }
    }

    /// <summary>
    /// Menu item whose Click runs mnuInsertRow_Click. Swapping the item moves that subscription to
    /// the new instance.
    /// </summary>
    internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuInsertRow
    {
        get
        {
            return _mnuInsertRow;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // One delegate serves both the removal from the old item and the addition to the new
            // one.
            global::System.EventHandler value2 = mnuInsertRow_Click;
            global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = _mnuInsertRow;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click -= value2;
            }
            // Setting null detaches the handler and leaves the field empty, so a later click on
            // the old item does nothing in the form.
            _mnuInsertRow = value;
            toolStripMenuItem = _mnuInsertRow;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click += value2;
            }
        }
    }

    /// <summary>
    /// Menu item whose Click runs mnuDeleteRow_Click. It uses the same detach, store, attach order
    /// as mnuInsertRow.
    /// </summary>
    internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
    {
        get
        {
            return _mnuDeleteRow;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.EventHandler value2 = mnuDeleteRow_Click;
            global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = _mnuDeleteRow;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click -= value2;
            }
            // The old item is already detached at this point, so a delete click cannot fire twice
            // through two instances.
            _mnuDeleteRow = value;
            toolStripMenuItem = _mnuDeleteRow;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click += value2;
            }
        }
    }

    /// <summary>
    /// Menu item whose Click runs mnuPreview_Click. It has no other events wired.
    /// </summary>
    internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPreview
    {
        get
        {
            return _mnuPreview;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.EventHandler value2 = mnuPreview_Click;
            global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = _mnuPreview;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click -= value2;
            }
            // If the same item is assigned again, the handler is removed and re-added, and it
            // still ends with a single subscription.
            _mnuPreview = value;
            toolStripMenuItem = _mnuPreview;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click += value2;
            }
        }
    }

    /// <summary>
    /// Menu item whose Click runs mnuPrint_Click. It has the same lifecycle as the other menu
    /// items.
    /// </summary>
    internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPrint
    {
        get
        {
            return _mnuPrint;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.EventHandler value2 = mnuPrint_Click;
            global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = _mnuPrint;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click -= value2;
            }
            // Between the removal above and the addition below, a click on either item would reach
            // no handler.
            _mnuPrint = value;
            toolStripMenuItem = _mnuPrint;
            if (toolStripMenuItem != null)
            {
                toolStripMenuItem.Click += value2;
            }
        }
    }

    /// <summary>
    /// Grid with mouse-down, navigation and focus entry and exit events routed to the form, four in
    /// total.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprSchBA
    {
        get
        {
            return _sprSchBA;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.Windows.Forms.MouseEventHandler value2 = sprSchBA_MouseDown;
            global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprSchBA_Advance;
            global::System.EventHandler value4 = sprSchBA_Enter;
            global::System.EventHandler value5 = sprSchBA_Leave;
            // The current grid is captured before overwrite so all four handlers come off the
            // instance that actually had them.
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBA;
            if (fpSpread != null)
            {
                fpSpread.MouseDown -= value2;
                fpSpread.Advance -= value3;
                fpSpread.Enter -= value4;
                fpSpread.Leave -= value5;
            }
            // Assigning a different grid leaves the old one inert toward the form while the new
            // one gains all four handlers.
            _sprSchBA = value;
            fpSpread = _sprSchBA;
            if (fpSpread != null)
            {
                // Added in the same order as removed, so each event carries exactly one form
                // handler afterwards.
                fpSpread.MouseDown += value2;
                fpSpread.Advance += value3;
                fpSpread.Enter += value4;
                fpSpread.Leave += value5;
            }
        }
    }

    /// <summary>
    /// Sheet view stored without wiring and not updated by the sprSchBA setter.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
    {
        get
        {
            return _sprSchBA_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprSchBA_Sheet1 = value;
        }
    }

    /// <summary>
    /// Grid that routes Change, Advance and MouseDown to the form. Change fires after a cell value
    /// is committed, unlike EditChange on sprITR2SchdFSI, which fires during editing.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprHouseProperty
    {
        get
        {
            return _sprHouseProperty;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // The Change delegate is prepared with the other two so the same instances are used
            // for both -= and +=.
            global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprHouseProperty_Change;
            global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprHouseProperty_Advance;
            global::System.Windows.Forms.MouseEventHandler value4 = sprHouseProperty_MouseDown;
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprHouseProperty;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
                fpSpread.Advance -= value3;
                fpSpread.MouseDown -= value4;
            }
            // Once this line runs, the getter returns the new grid even though its handlers are
            // attached only in the next block.
            _sprHouseProperty = value;
            fpSpread = _sprHouseProperty;
            if (fpSpread != null)
            {
                // From here on, committed edits on the new grid reach sprHouseProperty_Change.
                fpSpread.Change += value2;
                fpSpread.Advance += value3;
                fpSpread.MouseDown += value4;
            }
        }
    }

    /// <summary>
    /// Plain sheet view storage, independent of the sprHouseProperty setter.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
    {
        get
        {
            return _sprHouseProperty_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprHouseProperty_Sheet1 = value;
        }
    }

    /// <summary>
    /// Picture box made clickable by wiring Click to PicDSC_Click. It has no other events.
    /// </summary>
    internal virtual global::System.Windows.Forms.PictureBox PicDSC
    {
        get
        {
            return _PicDSC;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // One delegate is reused so the removal from the old picture box matches the original
            // subscription.
            global::System.EventHandler value2 = PicDSC_Click;
            global::System.Windows.Forms.PictureBox pictureBox = _PicDSC;
            if (pictureBox != null)
            {
                pictureBox.Click -= value2;
            }
            // Null clears the field after the old box has been detached.
            _PicDSC = value;
            pictureBox = _PicDSC;
            if (pictureBox != null)
            {
                pictureBox.Click += value2;
            }
        }
    }

    /// <summary>
    /// Label with a Click handler, so clicking the label runs Label112_Click. Most labels here
    /// carry no events.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label112
    {
        get
        {
            return _Label112;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.EventHandler value2 = Label112_Click;
            global::System.Windows.Forms.Label label = _Label112;
            if (label != null)
            {
                label.Click -= value2;
            }
            // The replaced label is detached before this line, so only the stored label responds
            // to clicks.
            _Label112 = value;
            label = _Label112;
            if (label != null)
            {
                label.Click += value2;
            }
        }
    }

    /// <summary>
    /// Grid with a single wired event: committed cell changes go to sprSchAMTC16_Change. Navigation
    /// and mouse input are not routed to the form.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprSchAMTC16
    {
        get
        {
            return _sprSchAMTC16;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchAMTC16_Change;
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchAMTC16;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            // The old grid has already lost its Change subscription, so edits on it after
            // replacement have no effect on the form.
            _sprSchAMTC16 = value;
            fpSpread = _sprSchAMTC16;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    /// <summary>
    /// Sheet view held in its own field with no handlers.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
    {
        get
        {
            return _sprSchAMTC16_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprSchAMTC16_Sheet1 = value;
        }
    }

    /// <summary>
    /// Label with no events; the setter only stores it.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label32
    {
        get
        {
            return _Label32;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label32 = value;
        }
    }

    /// <summary>
    /// Grid routing Advance, Change and MouseDown to the form, the same trio that sprHouseProperty
    /// uses.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprSchICDS
    {
        get
        {
            return _sprSchICDS;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchICDS_Advance;
            global::FarPoint.Win.Spread.ChangeEventHandler value3 = sprSchICDS_Change;
            global::System.Windows.Forms.MouseEventHandler value4 = sprSchICDS_MouseDown;
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchICDS;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.Change -= value3;
                fpSpread.MouseDown -= value4;
            }
            // The field is swapped between the two subscription blocks, so the getter never
            // returns a grid that still has the old wiring.
            _sprSchICDS = value;
            fpSpread = _sprSchICDS;
            if (fpSpread != null)
            {
                // Re-attaching all three handlers means a reassigned grid keeps navigation, commit
                // and mouse-down handling.
                fpSpread.Advance += value2;
                fpSpread.Change += value3;
                fpSpread.MouseDown += value4;
            }
        }
    }

    /// <summary>
    /// Sheet view stored without wiring.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
    {
        get
        {
            return _sprSchICDS_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprSchICDS_Sheet1 = value;
        }
    }

    /// <summary>
    /// Plain label field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label238
    {
        get
        {
            return _Label238;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label238 = value;
        }
    }

    /// <summary>
    /// Text box with no TextChanged or other handler wired. Changes to its text raise nothing into
    /// the form through this property.
    /// </summary>
    internal virtual global::System.Windows.Forms.TextBox txtSchICDSTotal
    {
        get
        {
            return _txtSchICDSTotal;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtSchICDSTotal = value;
        }
    }

    /// <summary>
    /// Plain label field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label253
    {
        get
        {
            return _Label253;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label253 = value;
        }
    }

    /// <summary>
    /// Text box held without wiring; it behaves like txtSchICDSTotal.
    /// </summary>
    internal virtual global::System.Windows.Forms.TextBox txtSchPTIIncome
    {
        get
        {
            return _txtSchPTIIncome;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtSchPTIIncome = value;
        }
    }

    /// <summary>
    /// Text box held without wiring. Its contents are not watched by any handler set here.
    /// </summary>
    internal virtual global::System.Windows.Forms.TextBox txtSchPTITDS
    {
        get
        {
            return _txtSchPTITDS;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _txtSchPTITDS = value;
        }
    }

    /// <summary>
    /// Grid with five handlers: navigation, committed changes, mouse-down, and focus entry and
    /// exit.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.FpSpread sprPTI
    {
        get
        {
            return _sprPTI;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprPTI_Advance;
            global::FarPoint.Win.Spread.ChangeEventHandler value3 = sprPTI_Change;
            global::System.Windows.Forms.MouseEventHandler value4 = sprPTI_MouseDown;
            global::System.EventHandler value5 = sprPTI_Enter;
            global::System.EventHandler value6 = sprPTI_Leave;
            // The outgoing grid is captured so all five subscriptions are removed from the
            // instance that actually holds them.
            global::FarPoint.Win.Spread.FpSpread fpSpread = _sprPTI;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.Change -= value3;
                fpSpread.MouseDown -= value4;
                fpSpread.Enter -= value5;
                fpSpread.Leave -= value6;
            }
            // With null, every handler is gone and the form stops hearing from this grid until
            // another is assigned.
            _sprPTI = value;
            fpSpread = _sprPTI;
            if (fpSpread != null)
            {
                // Five additions mirror the five removals, so repeated assignment never builds up
                // duplicate handlers.
                fpSpread.Advance += value2;
                fpSpread.Change += value3;
                fpSpread.MouseDown += value4;
                fpSpread.Enter += value5;
                fpSpread.Leave += value6;
            }
        }
    }

    /// <summary>
    /// Sheet view field with no event logic.
    /// </summary>
    internal virtual global::FarPoint.Win.Spread.SheetView sprPTI_Sheet1
    {
        get
        {
            return _sprPTI_Sheet1;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _sprPTI_Sheet1 = value;
        }
    }

    /// <summary>
    /// Label held with no events, as are most labels that follow. Each setter only stores the
    /// reference under the form lock.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label292
    {
        get
        {
            return _Label292;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label292 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label287
    {
        get
        {
            return _Label287;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label287 = value;
        }
    }

    /// <summary>
    /// Plain label; replacing it has no side effect beyond the field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label286
    {
        get
        {
            return _Label286;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label286 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label30
    {
        get
        {
            return _Label30;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label30 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label289
    {
        get
        {
            return _Label289;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label289 = value;
        }
    }

    /// <summary>
    /// Plain label field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label282
    {
        get
        {
            return _Label282;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label282 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label281
    {
        get
        {
            return _Label281;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label281 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label280
    {
        get
        {
            return _Label280;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label280 = value;
        }
    }

    /// <summary>
    /// Plain label field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label279
    {
        get
        {
            return _Label279;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label279 = value;
        }
    }

    internal virtual global::System.Windows.Forms.Label Label284
    {
        get
        {
            return _Label284;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label284 = value;
        }
    }

    /// <summary>
    /// Plain label field with no event wiring.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label283
    {
        get
        {
            return _Label283;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label283 = value;
        }
    }

    /// <summary>
    /// Label whose Click runs lblDITLogin_Click. It has the same detach, store, attach sequence as
    /// the other clickable controls.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label lblDITLogin
    {
        get
        {
            return _lblDITLogin;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            global::System.EventHandler value2 = lblDITLogin_Click;
            global::System.Windows.Forms.Label label = _lblDITLogin;
            if (label != null)
            {
                label.Click -= value2;
            }
            // The old label is already detached here, so only the newly stored label triggers the
            // handler.
            _lblDITLogin = value;
            label = _lblDITLogin;
            if (label != null)
            {
                label.Click += value2;
            }
        }
    }

    /// <summary>
    /// Text box whose TextChanged is wired to txtPGFromBusiness_TextChanged, so text changes here
    /// run that method. TextChanged also fires when code assigns Text, not only when the user
    /// types.
    /// </summary>
    internal virtual global::System.Windows.Forms.TextBox txtBP115BBF
    {
        get
        {
            return _txtBP115BBF;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            // The handler name differs from the property name. If another text box shares this
            // handler, it can tell the two apart only by the sender argument.
            global::System.EventHandler value2 = txtPGFromBusiness_TextChanged;
            global::System.Windows.Forms.TextBox textBox = _txtBP115BBF;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }
            // Between removal and addition, any text assigned to either box reaches no handler.
            _txtBP115BBF = value;
            textBox = _txtBP115BBF;
            if (textBox != null)
            {
                // After this line, every Text change on the new box calls the handler, including
                // the initial value if it is set afterwards.
                textBox.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// Plain label field.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label177
    {
        get
        {
            return _Label177;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label177 = value;
        }
    }

    /// <summary>
    /// Plain label field with no event wiring.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label295
    {
        get
        {
            return _Label295;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label295 = value;
        }
    }

    /// <summary>
    /// Plain label field, stored under the same instance lock as every other setter.
    /// </summary>
    internal virtual global::System.Windows.Forms.Label Label293
    {
        get
        {
            return _Label293;
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        set
        {
            _Label293 = value;
        }
    }
}
