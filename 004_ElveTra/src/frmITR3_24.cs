/*
 * Wraps the form's picture boxes, two buttons, its tab control and many text boxes in properties
 * whose setters keep event subscriptions attached to whichever control is currently stored in the
 * backing field. Every setter follows the same sequence: build the handler delegates, detach them
 * from the previous control if there is one, store the new value, then attach them to the new
 * control if it is not null. Several text boxes share one TextChanged handler, so edits in
 * different boxes reach the same handler method. The getters only return the backing field. The
 * setters run synchronized on the form instance.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {

        /// <summary>
        /// Assigning a PictureBox here moves the PicPrint_Click and PicPrint_MouseEnter
        /// subscriptions from the old control to the new one. Code that swaps the control therefore
        /// never leaves a replaced picture box still raising this form's handlers.
        /// </summary>
        internal virtual PictureBox PicPrint
        {
            // The getter takes no lock, unlike the setter. A read during a concurrent assignment
            // returns either the old or the new reference, because reference reads are atomic in
            // .NET.
            get { return this._PicPrint; }
            // MethodImplOptions.Synchronized on an instance member locks the form instance itself
            // for the whole setter body. Two threads assigning properties of this form therefore
            // run one after another and cannot interleave their detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate instance still works for removal, because delegates compare
                // equal when they point at the same method on the same target. The -= below
                // therefore removes the subscription that an earlier call of this setter added.
                EventHandler eventHandler = new EventHandler(this.PicPrint_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicPrint_MouseEnter);
                // The old reference is copied into a local before the field is overwritten, so the
                // handlers can still be detached from the control being replaced.
                PictureBox picPrint = this._PicPrint;
                // This null check covers the first assignment, when the backing field still holds
                // its default null, and any earlier assignment of null.
                if (picPrint != null)
                {
                    picPrint.Click -= eventHandler;
                    picPrint.MouseEnter -= eventHandler2;
                }

                // If the same control is assigned again, the removals above drop its handlers and
                // the additions below restore them. It ends with exactly one subscription per
                // event instead of two.
                this._PicPrint = value;

                picPrint = this._PicPrint;
                // Assigning null ends here: the old control has been detached and nothing is
                // attached, so clicks on a removed control no longer reach this form.
                if (picPrint != null)
                {
                    picPrint.Click += eventHandler;
                    picPrint.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Same detach, store and reattach sequence as PicPrint, binding
        /// PicFillFrmComputation_Click and PicFillFrmComputation_MouseEnter to whichever picture
        /// box is assigned.
        /// </summary>
        internal virtual PictureBox PicFillFrmComputation
        {
            get { return this._PicFillFrmComputation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicFillFrmComputation_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicFillFrmComputation_MouseEnter);
                PictureBox picFillFrmComputation = this._PicFillFrmComputation;
                if (picFillFrmComputation != null)
                {
                    picFillFrmComputation.Click -= eventHandler;
                    picFillFrmComputation.MouseEnter -= eventHandler2;
                }

                this._PicFillFrmComputation = value;

                picFillFrmComputation = this._PicFillFrmComputation;
                if (picFillFrmComputation != null)
                {
                    picFillFrmComputation.Click += eventHandler;
                    picFillFrmComputation.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// This picture box carries three subscriptions instead of two. Besides Click and
        /// MouseEnter it also handles MouseHover, and the setter moves all three together on each
        /// assignment.
        /// </summary>
        internal virtual PictureBox PicNonEReturnAckno
        {
            get { return this._PicNonEReturnAckno; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicNonEReturnAckno_Click);
                // MouseHover is raised only after the pointer has rested over the control for the
                // system hover time, while MouseEnter is raised as soon as the pointer crosses
                // into it. Both can fire for one visit, MouseEnter first.
                EventHandler eventHandler2 = new EventHandler(this.PicNonEReturnAckno_MouseHover);
                EventHandler eventHandler3 = new EventHandler(this.PicNonEReturnAckno_MouseEnter);
                PictureBox picNonEReturnAckno = this._PicNonEReturnAckno;
                if (picNonEReturnAckno != null)
                {
                    picNonEReturnAckno.Click -= eventHandler;
                    picNonEReturnAckno.MouseHover -= eventHandler2;
                    // The three removals mirror the three additions below, one per event. Leaving
                    // one out would let the replaced control keep calling that handler.
                    picNonEReturnAckno.MouseEnter -= eventHandler3;
                }

                this._PicNonEReturnAckno = value;

                picNonEReturnAckno = this._PicNonEReturnAckno;
                if (picNonEReturnAckno != null)
                {
                    picNonEReturnAckno.Click += eventHandler;
                    picNonEReturnAckno.MouseHover += eventHandler2;
                    picNonEReturnAckno.MouseEnter += eventHandler3;
                }
            }
        }

        /// <summary>
        /// Moves PicValidateData_Click and PicValidateData_MouseEnter to the assigned picture box,
        /// following the same null-guarded sequence as the other picture box properties.
        /// </summary>
        internal virtual PictureBox PicValidateData
        {
            get { return this._PicValidateData; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicValidateData_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicValidateData_MouseEnter);
                PictureBox picValidateData = this._PicValidateData;
                if (picValidateData != null)
                {
                    picValidateData.Click -= eventHandler;
                    picValidateData.MouseEnter -= eventHandler2;
                }

                this._PicValidateData = value;

                picValidateData = this._PicValidateData;
                if (picValidateData != null)
                {
                    picValidateData.Click += eventHandler;
                    picValidateData.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves PicUploadReturn_Click and PicUploadReturn_MouseEnter to the assigned picture box.
        /// The old control is released from both events before the field changes.
        /// </summary>
        internal virtual PictureBox PicUploadReturn
        {
            get { return this._PicUploadReturn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicUploadReturn_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicUploadReturn_MouseEnter);
                PictureBox picUploadReturn = this._PicUploadReturn;
                if (picUploadReturn != null)
                {
                    picUploadReturn.Click -= eventHandler;
                    picUploadReturn.MouseEnter -= eventHandler2;
                }

                this._PicUploadReturn = value;

                picUploadReturn = this._PicUploadReturn;
                if (picUploadReturn != null)
                {
                    picUploadReturn.Click += eventHandler;
                    picUploadReturn.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// The delegates built here are PicImportXML_Click and PicImportXML_MouseEnter. The picture
        /// box stored under this property's name reaches those two handler methods.
        /// </summary>
        internal virtual PictureBox PicImportJson
        {
            get { return this._PicImportJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicImportXML_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicImportXML_MouseEnter);
                PictureBox picImportJson = this._PicImportJson;
                if (picImportJson != null)
                {
                    picImportJson.Click -= eventHandler;
                    picImportJson.MouseEnter -= eventHandler2;
                }

                this._PicImportJson = value;

                picImportJson = this._PicImportJson;
                if (picImportJson != null)
                {
                    picImportJson.Click += eventHandler;
                    picImportJson.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves PicGenerateXML_Click and PicGenerateXML_MouseEnter to the assigned picture box, in
        /// the same order as the other setters.
        /// </summary>
        internal virtual PictureBox PicGenerateXML
        {
            get { return this._PicGenerateXML; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicGenerateXML_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicGenerateXML_MouseEnter);
                PictureBox picGenerateXML = this._PicGenerateXML;
                if (picGenerateXML != null)
                {
                    picGenerateXML.Click -= eventHandler;
                    picGenerateXML.MouseEnter -= eventHandler2;
                }

                this._PicGenerateXML = value;

                picGenerateXML = this._PicGenerateXML;
                if (picGenerateXML != null)
                {
                    picGenerateXML.Click += eventHandler;
                    picGenerateXML.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves PicPreview_Click and PicPreview_MouseEnter to the assigned picture box. Assigning
        /// null leaves no picture box wired to either handler.
        /// </summary>
        internal virtual PictureBox PicPreview
        {
            get { return this._PicPreview; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicPreview_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicPreview_MouseEnter);
                PictureBox picPreview = this._PicPreview;
                if (picPreview != null)
                {
                    picPreview.Click -= eventHandler;
                    picPreview.MouseEnter -= eventHandler2;
                }

                this._PicPreview = value;

                picPreview = this._PicPreview;
                if (picPreview != null)
                {
                    picPreview.Click += eventHandler;
                    picPreview.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves PicSave_Click and PicSave_MouseEnter to the assigned picture box, detaching the
        /// previous one first.
        /// </summary>
        internal virtual PictureBox PicSave
        {
            get { return this._PicSave; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.PicSave_Click);
                EventHandler eventHandler2 = new EventHandler(this.PicSave_MouseEnter);
                PictureBox picSave = this._PicSave;
                if (picSave != null)
                {
                    picSave.Click -= eventHandler;
                    picSave.MouseEnter -= eventHandler2;
                }

                this._PicSave = value;

                picSave = this._PicSave;
                if (picSave != null)
                {
                    picSave.Click += eventHandler;
                    picSave.MouseEnter += eventHandler2;
                }
            }
        }

        /// <summary>
        /// A button needs only its Click event, so the setter builds one delegate. It moves
        /// btnNext_Click from the old button to the new one.
        /// </summary>
        internal virtual Button btnNext
        {
            get { return this._btnNext; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.btnNext_Click);
                Button btnNext = this._btnNext;
                if (btnNext != null)
                {
                    btnNext.Click -= eventHandler;
                }

                this._btnNext = value;

                btnNext = this._btnNext;
                if (btnNext != null)
                {
                    btnNext.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Same single-event pattern as btnNext, carrying btnPrev_Click to whichever button is
        /// assigned.
        /// </summary>
        internal virtual Button btnPrev
        {
            get { return this._btnPrev; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.btnPrev_Click);
                Button btnPrev = this._btnPrev;
                if (btnPrev != null)
                {
                    btnPrev.Click -= eventHandler;
                }

                this._btnPrev = value;

                btnPrev = this._btnPrev;
                if (btnPrev != null)
                {
                    btnPrev.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Moves both Click and DrawItem subscriptions to the assigned tab control. The two events
        /// use different delegate types, so each removal and addition must pair the matching
        /// handler.
        /// </summary>
        internal virtual TabControl TabControl1
        {
            get { return this._TabControl1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.TabControl1_Click);
                // DrawItem uses DrawItemEventHandler because its arguments carry the Graphics,
                // bounds and index of the tab being painted. WinForms raises DrawItem only when
                // the tab control's DrawMode is set to owner draw; otherwise this handler is never
                // called.
                DrawItemEventHandler eventHandler2 = new DrawItemEventHandler(this.TabControl1_DrawItem);
                TabControl tabControl = this._TabControl1;
                if (tabControl != null)
                {
                    tabControl.Click -= eventHandler;
                    tabControl.DrawItem -= eventHandler2;
                }

                this._TabControl1 = value;

                tabControl = this._TabControl1;
                if (tabControl != null)
                {
                    tabControl.Click += eventHandler;
                    tabControl.DrawItem += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves txtTotal_TextChanged to the assigned text box. The same handler is also wired to
        /// txtLossesOfCurrentYear, so the method runs for edits in either box. TextChanged fires
        /// for programmatic Text assignments too, not just typing.
        /// </summary>
        internal virtual TextBox txtTotal
        {
            get { return this._txtTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotal_TextChanged);
                TextBox txtTotal = this._txtTotal;
                if (txtTotal != null)
                {
                    txtTotal.TextChanged -= eventHandler;
                }

                this._txtTotal = value;

                txtTotal = this._txtTotal;
                if (txtTotal != null)
                {
                    txtTotal.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtSTCG15Per_TextChanged, the handler also used by the txtSTCG15Per property. Text
        /// changes in either box lead into that one method.
        /// </summary>
        internal virtual TextBox txtSTCGAppRate
        {
            get { return this._txtSTCGAppRate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSTCG15Per_TextChanged);
                EventHandler eventHandler2 = new EventHandler(this.txtSTCG15Per_TextChanged);
                TextBox txtSTCGAppRate = this._txtSTCGAppRate;
                if (txtSTCGAppRate != null)
                {
                    txtSTCGAppRate.TextChanged -= eventHandler;
                    txtSTCGAppRate.TextChanged -= eventHandler2;
                }

                this._txtSTCGAppRate = value;

                txtSTCGAppRate = this._txtSTCGAppRate;
                if (txtSTCGAppRate != null)
                {
                    txtSTCGAppRate.TextChanged += eventHandler;
                    txtSTCGAppRate.TextChanged += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves txtSalIncome_TextChanged to the assigned box. The same method is wired to
        /// txtHPIncome and txtTotalOtherSourceIncome, so the handler runs when any of these three
        /// boxes changes. It can read the sender argument to tell them apart.
        /// </summary>
        internal virtual TextBox txtSalIncome
        {
            get { return this._txtSalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox txtSalIncome = this._txtSalIncome;
                if (txtSalIncome != null)
                {
                    txtSalIncome.TextChanged -= eventHandler;
                }

                this._txtSalIncome = value;

                txtSalIncome = this._txtSalIncome;
                if (txtSalIncome != null)
                {
                    txtSalIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtDeductionChapVIA_TextChanged, which is also attached to txtBalanceTotalIncome.
        /// A change in either box runs that method.
        /// </summary>
        internal virtual TextBox txtSchSITotalIncome
        {
            get { return this._txtSchSITotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductionChapVIA_TextChanged);
                TextBox txtSchSITotalIncome = this._txtSchSITotalIncome;
                if (txtSchSITotalIncome != null)
                {
                    txtSchSITotalIncome.TextChanged -= eventHandler;
                }

                this._txtSchSITotalIncome = value;

                txtSchSITotalIncome = this._txtSchSITotalIncome;
                if (txtSchSITotalIncome != null)
                {
                    txtSchSITotalIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Shares txtSalIncome_TextChanged with txtSalIncome and txtTotalOtherSourceIncome. The
        /// setter moves only this box's own subscription and leaves the others untouched.
        /// </summary>
        internal virtual TextBox txtHPIncome
        {
            get { return this._txtHPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox txtHPIncome = this._txtHPIncome;
                if (txtHPIncome != null)
                {
                    txtHPIncome.TextChanged -= eventHandler;
                }

                this._txtHPIncome = value;

                txtHPIncome = this._txtHPIncome;
                if (txtHPIncome != null)
                {
                    txtHPIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Two different handlers are attached to one TextChanged event. A single edit in this box
        /// runs both txtSplIncome_TextChanged and txtDeductionChapVIA_TextChanged.
        /// </summary>
        internal virtual TextBox txtBalanceTotalIncome
        {
            get { return this._txtBalanceTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSplIncome_TextChanged);
                EventHandler eventHandler2 = new EventHandler(this.txtDeductionChapVIA_TextChanged);
                TextBox txtBalanceTotalIncome = this._txtBalanceTotalIncome;
                if (txtBalanceTotalIncome != null)
                {
                    // Removal order does not matter here, because each -= removes only the entry
                    // whose method and target match its own delegate.
                    txtBalanceTotalIncome.TextChanged -= eventHandler;
                    txtBalanceTotalIncome.TextChanged -= eventHandler2;
                }

                this._txtBalanceTotalIncome = value;

                txtBalanceTotalIncome = this._txtBalanceTotalIncome;
                if (txtBalanceTotalIncome != null)
                {
                    // Multicast delegates invoke in subscription order, so
                    // txtSplIncome_TextChanged, added first above, runs before
                    // txtDeductionChapVIA_TextChanged on each change. Reordering these additions
                    // would reverse that order.
                    txtBalanceTotalIncome.TextChanged += eventHandler;
                    txtBalanceTotalIncome.TextChanged += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Moves txtSTCG15Per_TextChanged to the assigned box. The same method also handles changes
        /// in txtSTCGAppRate.
        /// </summary>
        internal virtual TextBox txtSTCG15Per
        {
            get { return this._txtSTCG15Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSTCG15Per_TextChanged);
                TextBox txtSTCG15Per = this._txtSTCG15Per;
                if (txtSTCG15Per != null)
                {
                    txtSTCG15Per.TextChanged -= eventHandler;
                }

                this._txtSTCG15Per = value;

                txtSTCG15Per = this._txtSTCG15Per;
                if (txtSTCG15Per != null)
                {
                    txtSTCG15Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Moves txtSplIncome_TextChanged to the assigned box. That method is also reached from
        /// txtBalanceTotalIncome.
        /// </summary>
        internal virtual TextBox txtSplIncome
        {
            get { return this._txtSplIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSplIncome_TextChanged);
                TextBox txtSplIncome = this._txtSplIncome;
                if (txtSplIncome != null)
                {
                    txtSplIncome.TextChanged -= eventHandler;
                }

                this._txtSplIncome = value;

                txtSplIncome = this._txtSplIncome;
                if (txtSplIncome != null)
                {
                    txtSplIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Moves txtTotalSTCG_TextChanged to the assigned box. txtLTCG is wired to the same method,
        /// so edits in either box run it.
        /// </summary>
        internal virtual TextBox txtTotalSTCG
        {
            get { return this._txtTotalSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalSTCG_TextChanged);
                TextBox txtTotalSTCG = this._txtTotalSTCG;
                if (txtTotalSTCG != null)
                {
                    txtTotalSTCG.TextChanged -= eventHandler;
                }

                this._txtTotalSTCG = value;

                txtTotalSTCG = this._txtTotalSTCG;
                if (txtTotalSTCG != null)
                {
                    txtTotalSTCG.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Gross total income is the only box here bound to txtGrossTotalIncome_TextChanged, so the
        /// setter moves just that one subscription.
        /// </summary>
        internal virtual TextBox txtGrossTotalIncome
        {
            get { return this._txtGrossTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                TextBox txtGrossTotalIncome = this._txtGrossTotalIncome;
                if (txtGrossTotalIncome != null)
                {
                    txtGrossTotalIncome.TextChanged -= eventHandler;
                }

                this._txtGrossTotalIncome = value;

                txtGrossTotalIncome = this._txtGrossTotalIncome;
                if (txtGrossTotalIncome != null)
                {
                    txtGrossTotalIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtLTCG15Per_TextChanged, which txtLTCG20Per also uses. Both rate boxes feed
        /// changes into that one method.
        /// </summary>
        internal virtual TextBox txtLTCG10Per
        {
            get { return this._txtLTCG10Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtLTCG15Per_TextChanged);
                TextBox txtLTCG10Per = this._txtLTCG10Per;
                if (txtLTCG10Per != null)
                {
                    txtLTCG10Per.TextChanged -= eventHandler;
                }

                this._txtLTCG10Per = value;

                txtLTCG10Per = this._txtLTCG10Per;
                if (txtLTCG10Per != null)
                {
                    txtLTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtBalanceAftSetOff_TextChanged, the same method used by the txtBalanceAftSetOff
        /// box. Edits to either box reach it.
        /// </summary>
        internal virtual TextBox txtBfLossesSetOff
        {
            get { return this._txtBfLossesSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBalanceAftSetOff_TextChanged);
                TextBox txtBfLossesSetOff = this._txtBfLossesSetOff;
                if (txtBfLossesSetOff != null)
                {
                    txtBfLossesSetOff.TextChanged -= eventHandler;
                }

                this._txtBfLossesSetOff = value;

                txtBfLossesSetOff = this._txtBfLossesSetOff;
                if (txtBfLossesSetOff != null)
                {
                    txtBfLossesSetOff.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Shares txtLTCG15Per_TextChanged with txtLTCG10Per. Replacing this box does not affect
        /// the other box's subscription.
        /// </summary>
        internal virtual TextBox txtLTCG20Per
        {
            get { return this._txtLTCG20Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtLTCG15Per_TextChanged);
                TextBox txtLTCG20Per = this._txtLTCG20Per;
                if (txtLTCG20Per != null)
                {
                    txtLTCG20Per.TextChanged -= eventHandler;
                }

                this._txtLTCG20Per = value;

                txtLTCG20Per = this._txtLTCG20Per;
                if (txtLTCG20Per != null)
                {
                    txtLTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Moves txtBalanceAftSetOff_TextChanged to the assigned box. That method is also attached
        /// to txtBfLossesSetOff.
        /// </summary>
        internal virtual TextBox txtBalanceAftSetOff
        {
            get { return this._txtBalanceAftSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBalanceAftSetOff_TextChanged);
                TextBox txtBalanceAftSetOff = this._txtBalanceAftSetOff;
                if (txtBalanceAftSetOff != null)
                {
                    txtBalanceAftSetOff.TextChanged -= eventHandler;
                }

                this._txtBalanceAftSetOff = value;

                txtBalanceAftSetOff = this._txtBalanceAftSetOff;
                if (txtBalanceAftSetOff != null)
                {
                    txtBalanceAftSetOff.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtTotalSTCG_TextChanged, the handler of the txtTotalSTCG property. Edits to
        /// either box run that method.
        /// </summary>
        internal virtual TextBox txtLTCG
        {
            get { return this._txtLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalSTCG_TextChanged);
                TextBox txtLTCG = this._txtLTCG;
                if (txtLTCG != null)
                {
                    txtLTCG.TextChanged -= eventHandler;
                }

                this._txtLTCG = value;

                txtLTCG = this._txtLTCG;
                if (txtLTCG != null)
                {
                    txtLTCG.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Binds txtTotal_TextChanged, which is shared with txtTotal. Changes in either box run it.
        /// </summary>
        internal virtual TextBox txtLossesOfCurrentYear
        {
            get { return this._txtLossesOfCurrentYear; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotal_TextChanged);
                TextBox txtLossesOfCurrentYear = this._txtLossesOfCurrentYear;
                if (txtLossesOfCurrentYear != null)
                {
                    txtLossesOfCurrentYear.TextChanged -= eventHandler;
                }

                this._txtLossesOfCurrentYear = value;

                txtLossesOfCurrentYear = this._txtLossesOfCurrentYear;
                if (txtLossesOfCurrentYear != null)
                {
                    txtLossesOfCurrentYear.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Third box on txtSalIncome_TextChanged, alongside txtSalIncome and txtHPIncome. Detach
        /// and attach here affect only this box's entry in its own TextChanged event.
        /// </summary>
        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get { return this._txtTotalOtherSourceIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox txtTotalOtherSourceIncome = this._txtTotalOtherSourceIncome;
                if (txtTotalOtherSourceIncome != null)
                {
                    txtTotalOtherSourceIncome.TextChanged -= eventHandler;
                }

                this._txtTotalOtherSourceIncome = value;

                txtTotalOtherSourceIncome = this._txtTotalOtherSourceIncome;
                if (txtTotalOtherSourceIncome != null)
                {
                    txtTotalOtherSourceIncome.TextChanged += eventHandler;
                }
            }
        }
    }
}
