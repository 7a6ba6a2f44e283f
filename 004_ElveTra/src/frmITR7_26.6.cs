/*
 * Part of a Windows Forms form with spreadsheet grids. It holds a few control fields behind
 * properties and wires three form events. Closing the form re-reads the return file named by the
 * assessee's File_No. Function keys F2 to F11 run the same handlers as the matching toolbar
 * buttons, and Escape ends the application. Clicking a tab either checks the JSON for validation
 * or resizes that tab's spreadsheet columns.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Each control field below is reached only through the property of the same name, which
        /// the AccessedThroughProperty attribute records. Each property's setter is marked
        /// Synchronized, so an assignment locks on the form instance while it runs.
        /// </summary>
        [AccessedThroughProperty("Label858")]
        private Label _Label858;

        [AccessedThroughProperty("SprScheduleR")]
        private FpSpread _SprScheduleR;

        [AccessedThroughProperty("SprScheduleR_Sheet1")]
        private SheetView _SprScheduleR_Sheet1;

        [AccessedThroughProperty("cboSecAdd")]
        private ComboBox _cboSecAdd;

        [AccessedThroughProperty("Label379")]
        private Label _Label379;

        [AccessedThroughProperty("txtZipCode1")]
        private TextBox _txtZipCode1;

        [AccessedThroughProperty("Label667")]
        private Label _Label667;

        internal virtual Label Label858
        {
            get
            {
                return _Label858;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label858 = value;
            }
        }

        internal virtual FpSpread SprScheduleR
        {
            get
            {
                return _SprScheduleR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SprScheduleR = value;
            }
        }

        internal virtual SheetView SprScheduleR_Sheet1
        {
            get
            {
                return _SprScheduleR_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SprScheduleR_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboSecAdd
        {
            get
            {
                return _cboSecAdd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSecAdd = value;
            }
        }

        internal virtual Label Label379
        {
            get
            {
                return _Label379;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        internal virtual TextBox txtZipCode1
        {
            get
            {
                return _txtZipCode1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode1 = value;
            }
        }

        internal virtual Label Label667
        {
            get
            {
                return _Label667;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label667 = value;
            }
        }

        /// <summary>
        /// The File_No comes from the first row of dtAssesseeInfo, so that table must hold at least
        /// one row by the time the form closes. With no rows, Rows[0] throws and the close handler
        /// fails.
        /// </summary>
        private void frmITR7_FormClosing(object sender, FormClosingEventArgs e)
        {
            var objClsReturnFile = new clsReturnFile();
            objClsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Each branch passes the KeyEventArgs on as the EventArgs of a click handler. A handler
        /// reached this way therefore gets key data instead of mouse or click data. Keys not listed
        /// here fall through and do nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void frmITR7_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.Escape)
            {
                // This ends the whole application, not just this form.
                ProjectData.EndApp();
            }
        }

        /// <summary>
        /// Index 27 is the only tab that runs the JSON check with argument 0 instead of sizing
        /// columns. Every other index goes to SetSpreadWidth as a checked short. For example,
        /// selecting tab 3 calls SetSpreadWidth(3), and any index above 32767 would throw
        /// OverflowException.
        /// </summary>
        private void ITRTab_Click(object sender, EventArgs e)
        {
            if (ITRTab.SelectedIndex == 27)
            {
                CheckJsonForValidation(0);
            }
            else
            {
                SetSpreadWidth(checked((short)ITRTab.SelectedIndex));
            }
        }
    }
}
