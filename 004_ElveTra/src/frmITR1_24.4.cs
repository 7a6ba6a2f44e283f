/*
 * Exposes the form's text boxes, labels, button, picture box, combo box and FarPoint spreads
 * through properties whose setters move this form's event handlers from the old control to the new
 * one. Each event-wiring setter follows the same steps: it builds its delegates, detaches them
 * from the current control if there is one, stores the new control, and attaches them to it. As a
 * result, the replaced control stops raising this form's events, and reassigning the same control
 * does not double its subscriptions. Several inputs share one handler, so the house-property,
 * salary and donation fields each run a common TextChanged routine. Every setter is marked
 * Synchronized, so assignments on one form instance run one at a time.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using ElveTra;
namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// This box is wired to txtHPRent_TextChanged rather than to a handler named after itself,
        /// so an edit here runs the same routine as the one named for the rent field.
        /// </summary>
        internal virtual TextBox txtHPMuncipal { get => _txtHPMuncipal; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                // A fresh delegate is enough for the removal below: delegates to the same method
                // on the same instance compare equal, so -= removes the one added when the
                // previous control was assigned.
                var handler = new EventHandler(txtHPRent_TextChanged);
                // The field is null before the first assignment, and the check skips detaching
                // then. Assigning null later detaches from the old box and leaves nothing
                // subscribed.
                if (_txtHPMuncipal != null)
                    _txtHPMuncipal.TextChanged -= handler;
                _txtHPMuncipal = value;
                if (_txtHPMuncipal != null)
                    _txtHPMuncipal.TextChanged += handler;
            }
        }

        /// <summary>
        /// txtHPAnnu_TextChanged is shared by this box, txtHP30, txtHpInterest and
        /// txtHPUnrealiseRent. Editing any of the four runs the same handler.
        /// </summary>
        internal virtual TextBox txtHPAnnu { get => _txtHPAnnu; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtHPAnnu_TextChanged);
                if (_txtHPAnnu != null)
                    _txtHPAnnu.TextChanged -= handler;
                _txtHPAnnu = value;
                if (_txtHPAnnu != null)
                    _txtHPAnnu.TextChanged += handler;
            }
        }

        /// <summary>
        /// This box reuses the txtHPAnnu handler rather than having one of its own, so it joins the
        /// shared house-property group.
        /// </summary>
        internal virtual TextBox txtHP30 { get => _txtHP30; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtHPAnnu_TextChanged);
                if (_txtHP30 != null)
                    _txtHP30.TextChanged -= handler;
                _txtHP30 = value;
                if (_txtHP30 != null)
                    _txtHP30.TextChanged += handler;
            }
        }

        /// <summary>
        /// This is the third box wired to txtHPAnnu_TextChanged. Changing the handler's behaviour
        /// affects all four house-property boxes listed above.
        /// </summary>
        internal virtual TextBox txtHpInterest { get => _txtHpInterest; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtHPAnnu_TextChanged);
                if (_txtHpInterest != null)
                    _txtHpInterest.TextChanged -= handler;
                _txtHpInterest = value;
                if (_txtHpInterest != null)
                    _txtHpInterest.TextChanged += handler;
            }
        }

        /// <summary>
        /// Labels raise none of this form's events, so their setters only store the reference and
        /// have nothing to detach.
        /// </summary>
        internal virtual Label lblHeader { get => _lblHeader; [MethodImpl(MethodImplOptions.Synchronized)] set => _lblHeader = value; }

        internal virtual Label Label285 { get => _Label285; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label285 = value; }

        /// <summary>
        /// Both MouseEnter and Click move together. A control replaced here keeps neither handler,
        /// and the new one gets both.
        /// </summary>
        internal virtual PictureBox PicPrint { get => _PicPrint; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var enterHandler = new EventHandler(PicPrint_MouseEnter);
                var clickHandler = new EventHandler(PicPrint_Click);
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter -= enterHandler;
                    _PicPrint.Click -= clickHandler;
                }

                // The new box is stored only after both handlers are detached. Once the field
                // holds the new control, the old one can no longer be reached to unsubscribe.
                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter += enterHandler;
                    _PicPrint.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// The lieu-of-salary box runs txtSal_TextChanged, a different handler from the one used by
        /// txtSal16iiDed, txtSal16iiiDed and txtSalNet.
        /// </summary>
        internal virtual TextBox txtSalLieu { get => _txtSalLieu; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtSal_TextChanged);
                if (_txtSalLieu != null)
                    _txtSalLieu.TextChanged -= handler;
                _txtSalLieu = value;
                if (_txtSalLieu != null)
                    _txtSalLieu.TextChanged += handler;
            }
        }

        internal virtual Label Label69 { get => _Label69; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label69 = value; }

        /// <summary>
        /// This spread subscribes to three events: Advance, Change and MouseDown. Each event gets
        /// exactly one handler from this setter.
        /// </summary>
        internal virtual FpSpread sprTCS { get => _sprTCS; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var advanceHandler = new AdvanceEventHandler(sprTCS_Advance);
                var changeHandler = new ChangeEventHandler(sprTCS_Change);
                var mouseDownHandler = new MouseEventHandler(sprTCS_MouseDown);
                if (_sprTCS != null)
                {
                    _sprTCS.Advance -= advanceHandler;
                    _sprTCS.Change -= changeHandler;
                    _sprTCS.MouseDown -= mouseDownHandler;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += advanceHandler;
                    _sprTCS.Change += changeHandler;
                    _sprTCS.MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// The sheet is held apart from its spread. Assigning sprTCS does not update this property,
        /// so the two must be set to matching objects.
        /// </summary>
        internal virtual SheetView sprTCS_Sheet1 { get => _sprTCS_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprTCS_Sheet1 = value;
        }

        /// <summary>
        /// This total box has its own handler, so writes to its Text that change the value also run
        /// txtTotalTCS_TextChanged. WinForms raises TextChanged for code-set text as well as typed
        /// text.
        /// </summary>
        internal virtual TextBox txtTotalTCS { get => _txtTotalTCS; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtTotalTCS_TextChanged);
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged -= handler;
                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged += handler;
            }
        }

        internal virtual Label Label172 { get => _Label172; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label172 = value; }

        /// <summary>
        /// No handler is attached here, so edits to this box reach no routine through this
        /// property.
        /// </summary>
        internal virtual TextBox txtExemptOth { get => _txtExemptOth; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtExemptOth = value; }

        internal virtual Label Label7 { get => _Label7; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label7 = value; }

        internal virtual Label Label21 { get => _Label21; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label21 = value; }

        internal virtual Label Label18 { get => _Label18; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label18 = value; }

        /// <summary>
        /// The events are wired in a different order than for sprTCS. Each event still gets only
        /// one handler here, so the order has no effect on which runs first.
        /// </summary>
        internal virtual FpSpread sprTDS26QC { get => _sprTDS26QC; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var changeHandler = new ChangeEventHandler(sprTDS26QC_Change);
                var mouseDownHandler = new MouseEventHandler(sprTDS26QC_MouseDown);
                var advanceHandler = new AdvanceEventHandler(sprTDS26QC_Advance);
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= changeHandler;
                    _sprTDS26QC.MouseDown -= mouseDownHandler;
                    _sprTDS26QC.Advance -= advanceHandler;
                }

                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change += changeHandler;
                    _sprTDS26QC.MouseDown += mouseDownHandler;
                    _sprTDS26QC.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// As with the TCS sheet, this sheet is stored independently of sprTDS26QC.
        /// </summary>
        internal virtual SheetView sprTDS26QC_Sheet1 { get => _sprTDS26QC_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprTDS26QC_Sheet1 = value;
        }

        /// <summary>
        /// Unlike txtTotalTCS, this box gets no TextChanged handler from its setter.
        /// </summary>
        internal virtual TextBox txtTDS26QC { get => _txtTDS26QC; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtTDS26QC = value; }

        internal virtual Label Label158 { get => _Label158; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label158 = value; }

        internal virtual Label Label25 { get => _Label25; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label25 = value; }

        internal virtual Label Label26 { get => _Label26; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label26 = value; }

        internal virtual Label Label19 { get => _Label19; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label19 = value; }

        /// <summary>
        /// No selection-change handler is wired, so choosing a capacity runs nothing through this
        /// property.
        /// </summary>
        internal virtual ComboBox cboCapacity { get => _cboCapacity; [MethodImpl(MethodImplOptions.Synchronized)] set => _cboCapacity = value; }

        /// <summary>
        /// The button's Click is the only event moved between controls when the button is
        /// reassigned.
        /// </summary>
        internal virtual Button btnSaveToComputation { get => _btnSaveToComputation; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                    _btnSaveToComputation.Click -= handler;
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                    _btnSaveToComputation.Click += handler;
            }
        }

        internal virtual Label Label30 { get => _Label30; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label30 = value; }

        internal virtual Label Label85 { get => _Label85; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label85 = value; }

        internal virtual Label Label63 { get => _Label63; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label63 = value; }

        /// <summary>
        /// txtSalNet_TextChanged serves this box, txtSal16iiiDed and txtSalNet itself. Editing any
        /// of the three runs the same handler.
        /// </summary>
        internal virtual TextBox txtSal16iiDed { get => _txtSal16iiDed; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtSalNet_TextChanged);
                if (_txtSal16iiDed != null)
                    _txtSal16iiDed.TextChanged -= handler;
                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                    _txtSal16iiDed.TextChanged += handler;
            }
        }

        /// <summary>
        /// This is the second deduction box feeding the shared net-salary handler.
        /// </summary>
        internal virtual TextBox txtSal16iiiDed { get => _txtSal16iiiDed; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtSalNet_TextChanged);
                if (_txtSal16iiiDed != null)
                    _txtSal16iiiDed.TextChanged -= handler;
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                    _txtSal16iiiDed.TextChanged += handler;
            }
        }

        internal virtual Label Label95 { get => _Label95; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label95 = value; }

        /// <summary>
        /// The net box is subscribed to the same handler as the two deduction boxes. If that
        /// handler assigns txtSalNet.Text a different value, TextChanged fires again for this box.
        /// </summary>
        internal virtual TextBox txtSalNet { get => _txtSalNet; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtSalNet_TextChanged);
                if (_txtSalNet != null)
                    _txtSalNet.TextChanged -= handler;
                _txtSalNet = value;
                if (_txtSalNet != null)
                    _txtSalNet.TextChanged += handler;
            }
        }

        internal virtual Label Label96 { get => _Label96; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label96 = value; }

        /// <summary>
        /// This is the fourth member of the txtHPAnnu_TextChanged group, alongside txtHPAnnu,
        /// txtHP30 and txtHpInterest.
        /// </summary>
        internal virtual TextBox txtHPUnrealiseRent { get => _txtHPUnrealiseRent; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtHPAnnu_TextChanged);
                if (_txtHPUnrealiseRent != null)
                    _txtHPUnrealiseRent.TextChanged -= handler;
                _txtHPUnrealiseRent = value;
                if (_txtHPUnrealiseRent != null)
                    _txtHPUnrealiseRent.TextChanged += handler;
            }
        }

        internal virtual Label Label97 { get => _Label97; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label97 = value; }

        /// <summary>
        /// This deduction box has a dedicated handler and shares it with no other property in this
        /// class.
        /// </summary>
        internal virtual TextBox txtDed57iia { get => _txtDed57iia; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtDed57iia_TextChanged);
                if (_txtDed57iia != null)
                    _txtDed57iia.TextChanged -= handler;
                _txtDed57iia = value;
                if (_txtDed57iia != null)
                    _txtDed57iia.TextChanged += handler;
            }
        }

        /// <summary>
        /// Five events are moved: Change, Enter, Leave, MouseDown and Advance. Enter and Leave are
        /// focus events, so the handlers run when the grid gains or loses focus, not only when
        /// cells change.
        /// </summary>
        internal virtual FpSpread sprSalAllowance { get => _sprSalAllowance; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var changeHandler = new ChangeEventHandler(sprSalAllowance_Change);
                var enterHandler = new EventHandler(sprSalAllowance_Enter);
                var leaveHandler = new EventHandler(sprSalAllowance_Leave);
                var mouseDownHandler = new MouseEventHandler(sprSalAllowance_MouseDown);
                var advanceHandler = new AdvanceEventHandler(sprSalAllowance_Advance);
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change -= changeHandler;
                    _sprSalAllowance.Enter -= enterHandler;
                    _sprSalAllowance.Leave -= leaveHandler;
                    _sprSalAllowance.MouseDown -= mouseDownHandler;
                    _sprSalAllowance.Advance -= advanceHandler;
                }

                // As in every setter here, the field changes only after all five handlers have
                // been removed from the old grid.
                _sprSalAllowance = value;
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change += changeHandler;
                    _sprSalAllowance.Enter += enterHandler;
                    _sprSalAllowance.Leave += leaveHandler;
                    _sprSalAllowance.MouseDown += mouseDownHandler;
                    _sprSalAllowance.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// This sheet property is kept separately from sprSalAllowance and does not track it.
        /// </summary>
        internal virtual SheetView sprSalAllowance_Sheet1 { get => _sprSalAllowance_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprSalAllowance_Sheet1 = value;
        }

        /// <summary>
        /// This spread wires the most events here: six in all, adding ComboCloseUp to the set used
        /// by sprSalAllowance.
        /// </summary>
        internal virtual FpSpread sprOS { get => _sprOS; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var enterHandler = new EventHandler(sprOS_Enter);
                var leaveHandler = new EventHandler(sprOS_Leave);
                var mouseDownHandler = new MouseEventHandler(sprOS_MouseDown);
                var changeHandler = new ChangeEventHandler(sprOS_Change);
                var advanceHandler = new AdvanceEventHandler(sprOS_Advance);
                // ComboCloseUp uses the editor-notify delegate type rather than EventHandler,
                // because FarPoint reports which cell's dropdown closed through that signature.
                var comboCloseUpHandler = new EditorNotifyEventHandler(sprOS_ComboCloseUp);
                if (_sprOS != null)
                {
                    _sprOS.Enter -= enterHandler;
                    _sprOS.Leave -= leaveHandler;
                    _sprOS.MouseDown -= mouseDownHandler;
                    _sprOS.Change -= changeHandler;
                    _sprOS.Advance -= advanceHandler;
                    _sprOS.ComboCloseUp -= comboCloseUpHandler;
                }

                // The grid is replaced only between the detach and attach blocks. That way, no
                // state leaves the old grid holding handlers while the field points at the new
                // one.
                _sprOS = value;
                if (_sprOS != null)
                {
                    _sprOS.Enter += enterHandler;
                    _sprOS.Leave += leaveHandler;
                    _sprOS.MouseDown += mouseDownHandler;
                    _sprOS.Change += changeHandler;
                    _sprOS.Advance += advanceHandler;
                    _sprOS.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        /// <summary>
        /// This is the sheet for the OS spread, stored without touching sprOS or its subscriptions.
        /// </summary>
        internal virtual SheetView sprOS_Sheet1 { get => _sprOS_Sheet1; [MethodImpl(MethodImplOptions.Synchronized)] set => _sprOS_Sheet1 = value;
        }

        /// <summary>
        /// txtOthDonationA_TextChanged is shared by the A, B and C non-cash donation boxes.
        /// </summary>
        internal virtual TextBox txtOthDonationA { get => _txtOthDonationA; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationA != null)
                    _txtOthDonationA.TextChanged -= handler;
                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                    _txtOthDonationA.TextChanged += handler;
            }
        }

        /// <summary>
        /// txtCashDonationA_TextChanged is shared by the A, B and C cash donation boxes, kept apart
        /// from the non-cash group.
        /// </summary>
        internal virtual TextBox txtCashDonationA { get => _txtCashDonationA; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationA != null)
                    _txtCashDonationA.TextChanged -= handler;
                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                    _txtCashDonationA.TextChanged += handler;
            }
        }

        /// <summary>
        /// The B cash box runs the A cash handler, so all three cash boxes behave alike on edit.
        /// </summary>
        internal virtual TextBox txtCashDonationB { get => _txtCashDonationB; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationB != null)
                    _txtCashDonationB.TextChanged -= handler;
                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                    _txtCashDonationB.TextChanged += handler;
            }
        }

        /// <summary>
        /// The B non-cash box joins the A non-cash handler group.
        /// </summary>
        internal virtual TextBox txtOthDonationB { get => _txtOthDonationB; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationB != null)
                    _txtOthDonationB.TextChanged -= handler;
                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                    _txtOthDonationB.TextChanged += handler;
            }
        }

        /// <summary>
        /// The C non-cash box completes the three-box non-cash group.
        /// </summary>
        internal virtual TextBox txtOthDonationC { get => _txtOthDonationC; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationC != null)
                    _txtOthDonationC.TextChanged -= handler;
                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                    _txtOthDonationC.TextChanged += handler;
            }
        }

        /// <summary>
        /// The C cash box completes the three-box cash group.
        /// </summary>
        internal virtual TextBox txtCashDonationC { get => _txtCashDonationC; [MethodImpl(MethodImplOptions.Synchronized)] set
            {
                var handler = new EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationC != null)
                    _txtCashDonationC.TextChanged -= handler;
                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                    _txtCashDonationC.TextChanged += handler;
            }
        }

        /// <summary>
        /// The two 80G total boxes get no handlers. Writing into them does not run either donation
        /// handler through these properties.
        /// </summary>
        internal virtual TextBox txtTotalOthDonat80G { get => _txtTotalOthDonat80G; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtTotalOthDonat80G = value; }

        internal virtual TextBox txtTotalCashDonat80G { get => _txtTotalCashDonat80G; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtTotalCashDonat80G = value; }
    }
}
