/*
 * Exposes the form's child controls (labels, masked text boxes, radio buttons, combo boxes and a
 * FarPoint spread grid) as internal virtual properties over underscore-prefixed fields. Each
 * getter returns its field directly, and each setter carries the synchronized attribute, so
 * assignments lock on the form instance while reads take no lock. Most setters only store the new
 * reference. The txtAuditorName setter also moves its SelectedIndexChanged subscription from the
 * previous combo box to the new one, so the handler follows whichever control is currently
 * assigned. None of the setters adds a control to the form, sizes it or positions it; these
 * properties only hold references.
 */
using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// The getter hands back _Label130 as it stands, so a read before any assignment yields
        /// null. The same plain get/set pair repeats for every Label property below, and because
        /// the properties are virtual, a derived form can override any of them.
        /// </summary>
        internal virtual Label Label130
        {
            get { return _Label130; }
            // On an instance setter, MethodImplOptions.Synchronized makes the runtime hold a lock
            // on this form object for the whole assignment. The getter has no such attribute, so a
            // read can run while another thread is inside a setter. Other code that locks on this
            // same form instance will contend with every setter in this class.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label130 = value; }
        }

        internal virtual Label Label164
        {
            get { return _Label164; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label164 = value; }
        }

        internal virtual Label Label165
        {
            get { return _Label165; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label165 = value; }
        }

        internal virtual Label Label180
        {
            get { return _Label180; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label180 = value; }
        }

        internal virtual Label Label186
        {
            get { return _Label186; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        internal virtual Label Label187
        {
            get { return _Label187; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label187 = value; }
        }

        internal virtual Label Label189
        {
            get { return _Label189; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label189 = value; }
        }

        /// <summary>
        /// FpSpread10 is the only member typed from FarPoint.Win.Spread, which is why that
        /// namespace is imported. Like the labels, its setter only swaps the reference and
        /// subscribes to none of the grid's events.
        /// </summary>
        internal virtual FpSpread FpSpread10
        {
            get { return _FpSpread10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _FpSpread10 = value; }
        }

        internal virtual Label Label193
        {
            get { return _Label193; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label193 = value; }
        }

        internal virtual Label Label194
        {
            get { return _Label194; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label194 = value; }
        }

        internal virtual Label Label201
        {
            get { return _Label201; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label201 = value; }
        }

        internal virtual Label Label220
        {
            get { return _Label220; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label220 = value; }
        }

        internal virtual Label Label223
        {
            get { return _Label223; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label223 = value; }
        }

        internal virtual Label Label224
        {
            get { return _Label224; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label224 = value; }
        }

        internal virtual Label Label225
        {
            get { return _Label225; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label225 = value; }
        }

        internal virtual Label Label226
        {
            get { return _Label226; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label226 = value; }
        }

        /// <summary>
        /// Replacing MaskedTextBox2 copies neither the Text nor the mask settings from the old
        /// control. Whatever the user typed into the previous box stays with that old object and is
        /// no longer reachable through this property.
        /// </summary>
        internal virtual MaskedTextBox MaskedTextBox2
        {
            get { return _MaskedTextBox2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox2 = value; }
        }

        internal virtual MaskedTextBox MaskedTextBox3
        {
            get { return _MaskedTextBox3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox3 = value; }
        }

        internal virtual Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        /// <summary>
        /// RadioButton3 and RadioButton4 are stored independently, and nothing in these properties
        /// keeps only one of them checked. Any mutual exclusion comes from the WinForms behaviour
        /// of auto-check radio buttons that share a parent container.
        /// </summary>
        internal virtual RadioButton RadioButton3
        {
            get { return _RadioButton3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _RadioButton3 = value; }
        }

        internal virtual RadioButton RadioButton4
        {
            get { return _RadioButton4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _RadioButton4 = value; }
        }

        internal virtual Label Label307
        {
            get { return _Label307; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label307 = value; }
        }

        /// <summary>
        /// Unlike the txtAuditorName setter, this one subscribes to no event. A selection change on
        /// ComboBox10 reaches a handler on this form only through a subscription made outside this
        /// setter.
        /// </summary>
        internal virtual ComboBox ComboBox10
        {
            get { return _ComboBox10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox10 = value; }
        }

        internal virtual Label Label308
        {
            get { return _Label308; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label308 = value; }
        }

        internal virtual RadioButton RadioButton5
        {
            get { return _RadioButton5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _RadioButton5 = value; }
        }

        internal virtual RadioButton RadioButton6
        {
            get { return _RadioButton6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _RadioButton6 = value; }
        }

        internal virtual Label Label309
        {
            get { return _Label309; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label309 = value; }
        }

        internal virtual Label Label310
        {
            get { return _Label310; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label310 = value; }
        }

        internal virtual Label Label311
        {
            get { return _Label311; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label311 = value; }
        }

        internal virtual Label Label312
        {
            get { return _Label312; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label312 = value; }
        }

        internal virtual Label Label313
        {
            get { return _Label313; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label313 = value; }
        }

        internal virtual Label Label314
        {
            get { return _Label314; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label314 = value; }
        }

        internal virtual Label Label315
        {
            get { return _Label315; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label315 = value; }
        }

        internal virtual Label Label316
        {
            get { return _Label316; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label316 = value; }
        }

        internal virtual Label Label317
        {
            get { return _Label317; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label317 = value; }
        }

        internal virtual Label Label318
        {
            get { return _Label318; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label318 = value; }
        }

        internal virtual Label Label319
        {
            get { return _Label319; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label319 = value; }
        }

        /// <summary>
        /// Assigning a different ComboBox here does not carry over the Items list or the current
        /// selection. Code that reads ComboBox11 afterwards sees only the new control's contents.
        /// </summary>
        internal virtual ComboBox ComboBox11
        {
            get { return _ComboBox11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox11 = value; }
        }

        internal virtual Label Label320
        {
            get { return _Label320; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label320 = value; }
        }

        internal virtual Label Label321
        {
            get { return _Label321; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label321 = value; }
        }

        internal virtual MaskedTextBox MaskedTextBox4
        {
            get { return _MaskedTextBox4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox4 = value; }
        }

        internal virtual Label Label322
        {
            get { return _Label322; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label322 = value; }
        }

        internal virtual ComboBox ComboBox12
        {
            get { return _ComboBox12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox12 = value; }
        }

        internal virtual Label Label323
        {
            get { return _Label323; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label323 = value; }
        }

        internal virtual ComboBox ComboBox13
        {
            get { return _ComboBox13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox13 = value; }
        }

        internal virtual Label Label324
        {
            get { return _Label324; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label324 = value; }
        }

        internal virtual MaskedTextBox MaskedTextBox5
        {
            get { return _MaskedTextBox5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox5 = value; }
        }

        internal virtual Label Label325
        {
            get { return _Label325; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label325 = value; }
        }

        internal virtual Label Label326
        {
            get { return _Label326; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label326 = value; }
        }

        internal virtual ComboBox ComboBox14
        {
            get { return _ComboBox14; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox14 = value; }
        }

        internal virtual Label Label327
        {
            get { return _Label327; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label327 = value; }
        }

        internal virtual Label Label328
        {
            get { return _Label328; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label328 = value; }
        }

        internal virtual Label Label329
        {
            get { return _Label329; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label329 = value; }
        }

        internal virtual ComboBox ComboBox15
        {
            get { return _ComboBox15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox15 = value; }
        }

        internal virtual Label Label330
        {
            get { return _Label330; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label330 = value; }
        }

        internal virtual Label Label331
        {
            get { return _Label331; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label331 = value; }
        }

        internal virtual Label Label332
        {
            get { return _Label332; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label332 = value; }
        }

        internal virtual Label Label333
        {
            get { return _Label333; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label333 = value; }
        }

        internal virtual Label Label334
        {
            get { return _Label334; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label334 = value; }
        }

        internal virtual Label Label335
        {
            get { return _Label335; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label335 = value; }
        }

        /// <summary>
        /// Assigning null to MaskedTextBox6 just clears the field. Later reads of the property then
        /// return null, and the control itself is neither disposed nor removed from the form.
        /// </summary>
        internal virtual MaskedTextBox MaskedTextBox6
        {
            get { return _MaskedTextBox6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox6 = value; }
        }

        internal virtual Label Label336
        {
            get { return _Label336; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label336 = value; }
        }

        internal virtual Label Label337
        {
            get { return _Label337; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label337 = value; }
        }

        internal virtual Label Label338
        {
            get { return _Label338; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label338 = value; }
        }

        internal virtual Label Label339
        {
            get { return _Label339; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label339 = value; }
        }

        internal virtual Label Label340
        {
            get { return _Label340; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label340 = value; }
        }

        internal virtual Label Label341
        {
            get { return _Label341; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label341 = value; }
        }

        internal virtual Label Label342
        {
            get { return _Label342; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label342 = value; }
        }

        /// <summary>
        /// ComboBox16 follows the same store-only pattern as ComboBox10 through ComboBox15. Its
        /// setter attaches no SelectedIndexChanged or other handler.
        /// </summary>
        internal virtual ComboBox ComboBox16
        {
            get { return _ComboBox16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox16 = value; }
        }

        internal virtual Label Label343
        {
            get { return _Label343; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label343 = value; }
        }

        internal virtual Label Label344
        {
            get { return _Label344; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label344 = value; }
        }

        internal virtual Label Label345
        {
            get { return _Label345; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label345 = value; }
        }

        internal virtual Label Label346
        {
            get { return _Label346; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label346 = value; }
        }

        internal virtual Label Label347
        {
            get { return _Label347; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label347 = value; }
        }

        internal virtual Label Label348
        {
            get { return _Label348; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label348 = value; }
        }

        /// <summary>
        /// Although the name suggests a text box, the property is typed ComboBox. It is the only
        /// property in this file whose setter manages an event subscription.
        /// </summary>
        internal virtual ComboBox txtAuditorName
        {
            get
            {
                return _txtAuditorName;
            }

            // Here the synchronized lock covers the detach, the field update and the attach
            // together. Two threads assigning at once on the same form therefore cannot
            // interleave, which could otherwise leave a control subscribed twice or orphaned with
            // the handler still attached.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every call, yet the later -= still finds an earlier
                // subscription. Delegates compare equal when they share the same target instance
                // and method, so a delegate for this form's txtAuditorName_SelectedIndexChanged
                // created on an earlier call matches this one.
                EventHandler value1 = new EventHandler(txtAuditorName_SelectedIndexChanged);
                // On the first assignment the field is still null, so there is nothing to detach
                // and this block is skipped.
                if (_txtAuditorName != null)
                {
                    // Without this removal, the replaced combo box would keep invoking the handler
                    // on this form after it was swapped out. Its invocation list would also keep a
                    // reference to the form.
                    _txtAuditorName.SelectedIndexChanged -= value1;
                }

                // The field is updated between the detach and the attach. The old control is
                // therefore unhooked before the getter can return the new reference, and the new
                // control is hooked only once it is the stored one.
                _txtAuditorName = value;
                // Assigning null leaves the handler attached to nothing. Assigning the same
                // control twice first removes and then re-adds the subscription, so it ends with
                // exactly one subscription rather than two.
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += value1;
                }
            }
        }

        /// <summary>
        /// cboAccountant has the same ComboBox type and synchronized setter as txtAuditorName, but
        /// it only stores the reference. Its SelectedIndexChanged is not hooked here, so selection
        /// changes on it trigger nothing wired by this property.
        /// </summary>
        internal virtual ComboBox cboAccountant
        {
            get
            {
                return _cboAccountant;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Replacing the stored combo box leaves the previous one's Items and event
                // subscriptions untouched. Only the reference returned by the getter changes.
                _cboAccountant = value;
            }
        }
    }
}
