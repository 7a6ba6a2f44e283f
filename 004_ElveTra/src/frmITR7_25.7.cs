/*
 * Part of the frmITR7_25 form: it declares backing fields for a set of text boxes, labels and a
 * spread grid, and exposes each through a property. Some property setters also move event handlers
 * from the old control to the new one. It also handles three form-level events. Closing the form
 * reads the return file for the assessee's file number. Function keys F2 to F11 call the matching
 * Pic or pic click handlers directly, and Escape ends the application. Clicking a tab either
 * checks the JSON or resizes spreads. Handlers attached in the setters are only live once a
 * control has been assigned through the property, not through the underscored field.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// AccessedThroughProperty ties this field to the property named in the attribute. Code
        /// should assign the property, not the field, or the TextChanged wiring in the setter is
        /// skipped.
        /// </summary>
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG125Per")]
        private TextBox _txtT3LTCG125Per;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG20Per")]
        private TextBox _txtT3STCG20Per;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label878")]
        private Label _Label878;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label880")]
        private Label _Label880;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txttotHPInt")]
        private TextBox _txttotHPInt;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label881")]
        private Label _Label881;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprHPInterest")]
        private FarPoint.Win.Spread.FpSpread _sprHPInterest;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprHPInterest_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDividend22f")]
        private TextBox _txtDividend22f;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label882")]
        private Label _Label882;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalLTCGImmblPrprty")]
        private TextBox _txtTotalLTCGImmblPrprty;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotLTCGAF23July")]
        private TextBox _txtTotLTCGAF23July;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotLTCGBF23July")]
        private TextBox _txtTotLTCGBF23July;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label883")]
        private Label _Label883;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label884")]
        private Label _Label884;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label885")]
        private Label _Label885;

        /// <summary>
        /// Setter detaches txtT3LTCGDTAA_TextChanged from the previous box and attaches it to the
        /// new one, so at most one box at a time raises it through this property.
        /// </summary>
        internal virtual TextBox txtT3LTCG125Per
        {
            get
            {
                return _txtT3LTCG125Per;
            }

            // Synchronized locks the form instance for the whole setter, so a concurrent set
            // cannot interleave between detaching from the old box and attaching to the new one.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtT3LTCGDTAA_TextChanged;
                var textBox = _txtT3LTCG125Per;
                // Null check covers the first assignment, when no box is stored yet, and assigning
                // null, which leaves the handler attached to nothing.
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtT3LTCG125Per = value;
                // The field is read back after assignment so the attach step works on the box now
                // stored.
                textBox = _txtT3LTCG125Per;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wires TextChanged of this box to txtT3STCG30Per_TextChanged, using the same
        /// detach-then-attach pattern as the property above.
        /// </summary>
        internal virtual TextBox txtT3STCG20Per
        {
            get
            {
                return _txtT3STCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtT3STCG30Per_TextChanged;
                var textBox = _txtT3STCG20Per;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtT3STCG20Per = value;
                textBox = _txtT3STCG20Per;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Labels carry no handlers; the setter only stores the control.
        /// </summary>
        internal virtual Label Label878
        {
            get
            {
                return _Label878;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label878 = value;
            }
        }

        internal virtual Label Label880
        {
            get
            {
                return _Label880;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label880 = value;
            }
        }

        /// <summary>
        /// No handler is wired here, so text changes in this box raise nothing through this
        /// property.
        /// </summary>
        internal virtual TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        internal virtual Label Label881
        {
            get
            {
                return _Label881;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label881 = value;
            }
        }

        /// <summary>
        /// The grid's setter moves three handlers together: Change, Advance and MouseDown. All
        /// three are removed from the old grid before the new one gets them, so the old grid calls
        /// none of them after replacement.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get
            {
                return _sprHPInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprHPInterest_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprHPInterest_Advance;
                MouseEventHandler value5 = sprHPInterest_MouseDown;
                var fpSpread = _sprHPInterest;
                // Skipped when no grid was stored yet, such as on the first assignment.
                if (fpSpread is not null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value5;
                }

                _sprHPInterest = value;
                fpSpread = _sprHPInterest;
                if (fpSpread is not null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored without any handler. Edits to it are seen only through the
        /// Change event wired on the sprHPInterest grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        /// <summary>
        /// Routes this box's TextChanged to txtDividendOthThan22e_TextChanged, using the same
        /// detach-then-attach pattern as the other text boxes.
        /// </summary>
        internal virtual TextBox txtDividend22f
        {
            get
            {
                return _txtDividend22f;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                var textBox = _txtDividend22f;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtDividend22f = value;
                textBox = _txtDividend22f;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label882
        {
            get
            {
                return _Label882;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label882 = value;
            }
        }

        /// <summary>
        /// Stored without a handler, so typing here raises no handler from this setter.
        /// </summary>
        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return _txtTotalLTCGImmblPrprty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGImmblPrprty = value;
            }
        }

        /// <summary>
        /// This box is wired to txtTotLTCGBF23July_TextChanged, the same handler as
        /// txtTotLTCGBF23July below. Editing either box runs that one handler.
        /// </summary>
        internal virtual TextBox txtTotLTCGAF23July
        {
            get
            {
                return _txtTotLTCGAF23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotLTCGBF23July_TextChanged;
                var textBox = _txtTotLTCGAF23July;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotLTCGAF23July = value;
                textBox = _txtTotLTCGAF23July;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Uses the same handler as txtTotLTCGAF23July, so any change to it must suit both boxes.
        /// </summary>
        internal virtual TextBox txtTotLTCGBF23July
        {
            get
            {
                return _txtTotLTCGBF23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotLTCGBF23July_TextChanged;
                var textBox = _txtTotLTCGBF23July;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotLTCGBF23July = value;
                textBox = _txtTotLTCGBF23July;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label883
        {
            get
            {
                return _Label883;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label883 = value;
            }
        }

        internal virtual Label Label884
        {
            get
            {
                return _Label884;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label884 = value;
            }
        }

        internal virtual Label Label885
        {
            get
            {
                return _Label885;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label885 = value;
            }
        }

        /// <summary>
        /// On closing, a new clsReturnFile reads the return file named by File_No in the first row
        /// of dtAssesseeInfo. If that table has no rows, the row indexer throws. The event args are
        /// not touched, so closing is never cancelled here.
        /// </summary>
        private void frmITR7_FormClosing(object sender, FormClosingEventArgs e)
        {
            var objReturnFileRead = new clsReturnFile();
            // Row 0 is used as the only assessee row. File_No is turned to text with ToString
            // before it is passed.
            objReturnFileRead.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Each branch forwards the sender and these KeyEventArgs to a click handler, so a key
        /// press does the same work as calling that handler. Keys not listed, including F1 and F12,
        /// do nothing.
        /// </summary>
        private void frmITR7_KeyDown(object sender, KeyEventArgs e)
        {
            // Calculates the income and tax computation
            if (e.KeyCode == Keys.F2)
            {
                // GetObjectValue leaves a reference-type sender as it is and only copies boxed
                // value types.
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Saves the data
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Validates the data
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }

            // Generate non e return ackno
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Generates the Json
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Validates the Json
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Shows the preview
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Generates the print
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Import the Json file
            else if (e.KeyCode == Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Upload Json
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.Escape)
            {
                // EndApp stops the whole application, not just this form.
                ProjectData.EndApp();
            }
        }

        /// <summary>
        /// Tab 27 triggers a JSON check with argument 0, and every other tab resizes its spreads.
        /// For example, selecting tab 5 calls SetSpreadWidth(5) after converting the index to
        /// short.
        /// </summary>
        private void ITRTab_Click(object sender, EventArgs e)
        {
            // Only index 27 goes to CheckJsonForValidation. If tabs are added or reordered, this
            // number must follow the JSON tab.
            if (ITRTab.SelectedIndex == 27)
            {
                CheckJsonForValidation(0);
            }
            else
            {
                // SelectedIndex is -1 when no tab is selected, and that value is passed on as it
                // is.
                SetSpreadWidth(Conversions.ToShort(ITRTab.SelectedIndex));
            }
        }
    }
}
