/*
 * Declares controls of the frmITR4U_24 form (labels, text boxes, spreadsheet grids, picture boxes
 * used as buttons, a tab page and a context menu with its items) as private fields, each exposed
 * through an internal virtual property. Controls with no event handling get a property that only
 * stores and returns the field. Controls that drive behaviour get a setter that moves this form's
 * handlers from the previous control to the new one: it unsubscribes from the old instance, stores
 * the new one, then subscribes to it. Every setter is marked Synchronized, so on one form instance
 * these assignments lock the form and run one at a time. Handlers are attached only inside these
 * setters, so assigning an underscore field directly leaves that control with no handlers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;

using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR4U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for the label. The AccessedThroughProperty attribute records that Label125
        /// is the property through which this field is read and written, and other code should use
        /// that property.
        /// </summary>
        [AccessedThroughProperty("Label125")]
        private System.Windows.Forms.Label _Label125;

        /// <summary>
        /// Being internal virtual, a form class deriving from this one may override this accessor;
        /// an override that does not call the base setter replaces the storage logic shown here.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label125
        {
            // The getter is not synchronized. It returns whatever reference the field holds at
            // that moment, which is null until a label has been assigned.
            get
            {
                return this._Label125;
            }

            // MethodImplOptions.Synchronized locks this form instance for the whole set, so a set
            // blocks while any other Synchronized setter of the same form is running.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Label setters of this kind only swap the reference. This setter does not remove
                // the previous label from any Controls collection and does not dispose it.
                this._Label125 = value;
            }
        }

        [AccessedThroughProperty("Label20")]
        private System.Windows.Forms.Label _Label20;

        internal virtual System.Windows.Forms.Label Label20
        {
            get
            {
                return this._Label20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label20 = value;
            }
        }

        /// <summary>
        /// Another plain label property. It has no event wiring, so replacing the label changes
        /// nothing but the stored reference.
        /// </summary>
        [AccessedThroughProperty("Label126")]
        private System.Windows.Forms.Label _Label126;

        internal virtual System.Windows.Forms.Label Label126
        {
            get
            {
                return this._Label126;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label126 = value;
            }
        }

        [AccessedThroughProperty("Label47")]
        private System.Windows.Forms.Label _Label47;

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return this._Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label47 = value;
            }
        }

        [AccessedThroughProperty("Label50")]
        private System.Windows.Forms.Label _Label50;

        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return this._Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label50 = value;
            }
        }

        [AccessedThroughProperty("Label74")]
        private System.Windows.Forms.Label _Label74;

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return this._Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label74 = value;
            }
        }

        [AccessedThroughProperty("Label115")]
        private System.Windows.Forms.Label _Label115;

        internal virtual System.Windows.Forms.Label Label115
        {
            get
            {
                return this._Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label115 = value;
            }
        }

        [AccessedThroughProperty("Label91")]
        private System.Windows.Forms.Label _Label91;

        internal virtual System.Windows.Forms.Label Label91
        {
            get
            {
                return this._Label91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label91 = value;
            }
        }

        [AccessedThroughProperty("Label89")]
        private System.Windows.Forms.Label _Label89;

        internal virtual System.Windows.Forms.Label Label89
        {
            get
            {
                return this._Label89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label89 = value;
            }
        }

        [AccessedThroughProperty("Label127")]
        private System.Windows.Forms.Label _Label127;

        internal virtual System.Windows.Forms.Label Label127
        {
            get
            {
                return this._Label127;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label127 = value;
            }
        }

        [AccessedThroughProperty("Label129")]
        private System.Windows.Forms.Label _Label129;

        internal virtual System.Windows.Forms.Label Label129
        {
            get
            {
                return this._Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label129 = value;
            }
        }

        [AccessedThroughProperty("Label93")]
        private System.Windows.Forms.Label _Label93;

        internal virtual System.Windows.Forms.Label Label93
        {
            get
            {
                return this._Label93;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label93 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged event is routed to txt87A_TextChanged. Unlike the plain text
        /// boxes in this form, its setter carries event wiring.
        /// </summary>
        [AccessedThroughProperty("txt87A")]
        private System.Windows.Forms.TextBox _txt87A;

        internal virtual System.Windows.Forms.TextBox txt87A
        {
            get
            {
                return this._txt87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set, yet the -= below still finds the one added
                // earlier. Delegates compare equal when they point at the same method on the same
                // target object.
                EventHandler value1 = new EventHandler(txt87A_TextChanged);

                // On the first assignment the field is still null, so there is nothing to
                // unsubscribe. The check skips the removal instead of dereferencing null.
                if (this._txt87A != null)
                {
                    // The handler must be detached before the field is overwritten. Afterwards the
                    // old reference is gone, so an old text box kept alive elsewhere would go on
                    // calling txt87A_TextChanged.
                    this._txt87A.TextChanged -= value1;
                }

                // Example: with text box A stored and B passed in, A loses the handler, the field
                // becomes B, and then B gains the handler. Passing A again when A is already
                // stored removes and re-adds, so A keeps exactly one subscription.
                this._txt87A = value;

                // Assigning null stops at this check. The form is left with no control and no
                // subscription, and the getter returns null.
                if (this._txt87A != null)
                {
                    this._txt87A.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Spreadsheet control wired to three handlers: spr44AE_Advance for Advance, spr44AE_Change
        /// for Change and spr44AE_MouseDown for MouseDown.
        /// </summary>
        [AccessedThroughProperty("spr44AE")]
        private FarPoint.Win.Spread.FpSpread _spr44AE;

        internal virtual FarPoint.Win.Spread.FpSpread spr44AE
        {
            get
            {
                return this._spr44AE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance and Change use FarPoint's own delegate types, while MouseDown uses the
                // standard WinForms MouseEventHandler. Each type must match its event's signature
                // for the += and -= to compile.
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(spr44AE_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(spr44AE_Change);
                MouseEventHandler value3 = new MouseEventHandler(spr44AE_MouseDown);

                // All three handlers are removed from the old grid together, so a replaced grid
                // keeps none of them, not only the first.
                if (this._spr44AE != null)
                {
                    this._spr44AE.Advance -= value1;
                    this._spr44AE.Change -= value2;
                    this._spr44AE.MouseDown -= value3;
                }

                this._spr44AE = value;

                // The same three handlers are attached to the new grid. They belong to separate
                // events, so the order in which they are added does not affect which handler runs
                // for which event.
                if (this._spr44AE != null)
                {
                    this._spr44AE.Advance += value1;
                    this._spr44AE.Change += value2;
                    this._spr44AE.MouseDown += value3;
                }
            }
        }

        /// <summary>
        /// Sheet view belonging to the spr44AE grid. Its setter attaches nothing, so the form's
        /// spreadsheet handlers shown here are tied to the FpSpread control rather than to this
        /// sheet.
        /// </summary>
        [AccessedThroughProperty("spr44AE_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr44AE_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr44AE_Sheet1
        {
            get
            {
                return this._spr44AE_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr44AE_Sheet1 = value;
            }
        }

        /// <summary>
        /// Picture box acting as a button: Click goes to PicPrint_Click and MouseEnter to
        /// PicPrint_MouseEnter.
        /// </summary>
        [AccessedThroughProperty("PicPrint")]
        private System.Windows.Forms.PictureBox _PicPrint;

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return this._PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are created before the null checks, so the removal and the
                // addition in this set use handlers with matching method and target.
                EventHandler value1 = new EventHandler(PicPrint_Click);
                EventHandler value2 = new EventHandler(PicPrint_MouseEnter);

                // When a picture box replaces another, both events are detached from the old one.
                // A stale Click there would otherwise still reach PicPrint_Click.
                if (this._PicPrint != null)
                {
                    this._PicPrint.Click -= value1;
                    this._PicPrint.MouseEnter -= value2;
                }

                this._PicPrint = value;

                if (this._PicPrint != null)
                {
                    this._PicPrint.Click += value1;
                    this._PicPrint.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Same two-event pattern as PicPrint: Click is routed to PicFillFrmComputation_Click and
        /// MouseEnter to PicFillFrmComputation_MouseEnter.
        /// </summary>
        [AccessedThroughProperty("PicFillFrmComputation")]
        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return this._PicFillFrmComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicFillFrmComputation_Click);
                EventHandler value2 = new EventHandler(PicFillFrmComputation_MouseEnter);

                if (this._PicFillFrmComputation != null)
                {
                    this._PicFillFrmComputation.Click -= value1;
                    this._PicFillFrmComputation.MouseEnter -= value2;
                }

                this._PicFillFrmComputation = value;

                if (this._PicFillFrmComputation != null)
                {
                    this._PicFillFrmComputation.Click += value1;
                    this._PicFillFrmComputation.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box whose Click and MouseEnter go to the PicValidateData handlers. Replacing it
        /// through this property moves both subscriptions to the new instance.
        /// </summary>
        [AccessedThroughProperty("PicValidateData")]
        private System.Windows.Forms.PictureBox _PicValidateData;

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return this._PicValidateData;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicValidateData_Click);
                EventHandler value2 = new EventHandler(PicValidateData_MouseEnter);

                if (this._PicValidateData != null)
                {
                    this._PicValidateData.Click -= value1;
                    this._PicValidateData.MouseEnter -= value2;
                }

                this._PicValidateData = value;

                if (this._PicValidateData != null)
                {
                    this._PicValidateData.Click += value1;
                    this._PicValidateData.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box wired to PicUploadReturn_MouseEnter and PicUploadReturn_Click.
        /// </summary>
        [AccessedThroughProperty("PicUploadReturn")]
        private System.Windows.Forms.PictureBox _PicUploadReturn;

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return this._PicUploadReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Here the MouseEnter delegate is built, removed and added before the Click
                // delegate, the reverse of the other picture boxes. Each delegate goes to its own
                // event, so the result is the same.
                EventHandler value1 = new EventHandler(PicUploadReturn_MouseEnter);
                EventHandler value2 = new EventHandler(PicUploadReturn_Click);

                if (this._PicUploadReturn != null)
                {
                    this._PicUploadReturn.MouseEnter -= value1;
                    this._PicUploadReturn.Click -= value2;
                }

                this._PicUploadReturn = value;

                if (this._PicUploadReturn != null)
                {
                    this._PicUploadReturn.MouseEnter += value1;
                    this._PicUploadReturn.Click += value2;
                }
            }
        }

        /// <summary>
        /// Picture box routed to PicImportJson_Click and PicImportJson_MouseEnter, following the
        /// same detach, store, attach order as the other buttons.
        /// </summary>
        [AccessedThroughProperty("PicImportJson")]
        private System.Windows.Forms.PictureBox _PicImportJson;

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return this._PicImportJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicImportJson_Click);
                EventHandler value2 = new EventHandler(PicImportJson_MouseEnter);

                if (this._PicImportJson != null)
                {
                    this._PicImportJson.Click -= value1;
                    this._PicImportJson.MouseEnter -= value2;
                }

                this._PicImportJson = value;

                if (this._PicImportJson != null)
                {
                    this._PicImportJson.Click += value1;
                    this._PicImportJson.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box routed to PicGenerateJson_Click and PicGenerateJson_MouseEnter.
        /// </summary>
        [AccessedThroughProperty("PicGenerateJson")]
        private System.Windows.Forms.PictureBox _PicGenerateJson;

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get
            {
                return this._PicGenerateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicGenerateJson_Click);
                EventHandler value2 = new EventHandler(PicGenerateJson_MouseEnter);

                if (this._PicGenerateJson != null)
                {
                    this._PicGenerateJson.Click -= value1;
                    this._PicGenerateJson.MouseEnter -= value2;
                }

                this._PicGenerateJson = value;

                if (this._PicGenerateJson != null)
                {
                    this._PicGenerateJson.Click += value1;
                    this._PicGenerateJson.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box routed to PicPreview_Click and PicPreview_MouseEnter. Assigning null
        /// detaches both handlers and leaves the property null.
        /// </summary>
        [AccessedThroughProperty("PicPreview")]
        private System.Windows.Forms.PictureBox _PicPreview;

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return this._PicPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicPreview_Click);
                EventHandler value2 = new EventHandler(PicPreview_MouseEnter);

                if (this._PicPreview != null)
                {
                    this._PicPreview.Click -= value1;
                    this._PicPreview.MouseEnter -= value2;
                }

                this._PicPreview = value;

                if (this._PicPreview != null)
                {
                    this._PicPreview.Click += value1;
                    this._PicPreview.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box routed to PicSave_Click and PicSave_MouseEnter.
        /// </summary>
        [AccessedThroughProperty("PicSave")]
        private System.Windows.Forms.PictureBox _PicSave;

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return this._PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicSave_Click);
                EventHandler value2 = new EventHandler(PicSave_MouseEnter);

                if (this._PicSave != null)
                {
                    this._PicSave.Click -= value1;
                    this._PicSave.MouseEnter -= value2;
                }

                this._PicSave = value;

                if (this._PicSave != null)
                {
                    this._PicSave.Click += value1;
                    this._PicSave.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// This property name starts with a lowercase p, unlike the other picture-box properties.
        /// C# names are case-sensitive, so callers must use this exact casing.
        /// </summary>
        [AccessedThroughProperty("picValidateJson")]
        private System.Windows.Forms.PictureBox _picValidateJson;

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            get
            {
                return this._picValidateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler names use the same lowercase prefix, picValidateJson_Click and
                // picValidateJson_MouseEnter.
                EventHandler value1 = new EventHandler(picValidateJson_Click);
                EventHandler value2 = new EventHandler(picValidateJson_MouseEnter);

                if (this._picValidateJson != null)
                {
                    this._picValidateJson.Click -= value1;
                    this._picValidateJson.MouseEnter -= value2;
                }

                this._picValidateJson = value;

                if (this._picValidateJson != null)
                {
                    this._picValidateJson.Click += value1;
                    this._picValidateJson.MouseEnter += value2;
                }
            }
        }

        /// <summary>
        /// Picture box routed to PicNonEReturnAckno_Click and PicNonEReturnAckno_MouseEnter.
        /// </summary>
        [AccessedThroughProperty("PicNonEReturnAckno")]
        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return this._PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicNonEReturnAckno_Click);
                EventHandler value2 = new EventHandler(PicNonEReturnAckno_MouseEnter);

                if (this._PicNonEReturnAckno != null)
                {
                    this._PicNonEReturnAckno.Click -= value1;
                    this._PicNonEReturnAckno.MouseEnter -= value2;
                }

                this._PicNonEReturnAckno = value;

                if (this._PicNonEReturnAckno != null)
                {
                    this._PicNonEReturnAckno.Click += value1;
                    this._PicNonEReturnAckno.MouseEnter += value2;
                }
            }
        }

        [AccessedThroughProperty("Label61")]
        private System.Windows.Forms.Label _Label61;

        internal virtual System.Windows.Forms.Label Label61
        {
            get
            {
                return this._Label61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label61 = value;
            }
        }

        /// <summary>
        /// Plain text box: its setter wires no handler, so text typed here triggers no code of this
        /// form through this property.
        /// </summary>
        [AccessedThroughProperty("txtAadharNo")]
        private System.Windows.Forms.TextBox _txtAadharNo;

        internal virtual System.Windows.Forms.TextBox txtAadharNo
        {
            get
            {
                return this._txtAadharNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAadharNo = value;
            }
        }

        [AccessedThroughProperty("Label81")]
        private System.Windows.Forms.Label _Label81;

        internal virtual System.Windows.Forms.Label Label81
        {
            get
            {
                return this._Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label81 = value;
            }
        }

        /// <summary>
        /// Another text box without wiring; the setter only stores the reference.
        /// </summary>
        [AccessedThroughProperty("txtNoticeNo")]
        private System.Windows.Forms.TextBox _txtNoticeNo;

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            get
            {
                return this._txtNoticeNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNoticeNo = value;
            }
        }

        [AccessedThroughProperty("Label83")]
        private System.Windows.Forms.Label _Label83;

        internal virtual System.Windows.Forms.Label Label83
        {
            get
            {
                return this._Label83;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label83 = value;
            }
        }

        /// <summary>
        /// Grid wired for Advance and MouseDown only. Unlike spr44AE, no Change handler is attached
        /// here, so editing cell values on this grid calls none of this form's handlers through
        /// this setter.
        /// </summary>
        [AccessedThroughProperty("sprSchBA")]
        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return this._sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The two delegates are paired with their events in the removal and addition
                // blocks below; adding a third event means adding it to both blocks.
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchBA_Advance);
                MouseEventHandler value2 = new MouseEventHandler(sprSchBA_MouseDown);

                if (this._sprSchBA != null)
                {
                    this._sprSchBA.Advance -= value1;
                    this._sprSchBA.MouseDown -= value2;
                }

                this._sprSchBA = value;

                if (this._sprSchBA != null)
                {
                    this._sprSchBA.Advance += value1;
                    this._sprSchBA.MouseDown += value2;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprSchBA with no event wiring of its own.
        /// </summary>
        [AccessedThroughProperty("sprSchBA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return this._sprSchBA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchBA_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("Label79")]
        private System.Windows.Forms.Label _Label79;

        internal virtual System.Windows.Forms.Label Label79
        {
            get
            {
                return this._Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label79 = value;
            }
        }

        /// <summary>
        /// Tab page property; it only stores the reference. Controls placed on the page are still
        /// reached through their own properties.
        /// </summary>
        [AccessedThroughProperty("TabPage8")]
        private System.Windows.Forms.TabPage _TabPage8;

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get
            {
                return this._TabPage8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage8 = value;
            }
        }

        [AccessedThroughProperty("Label60")]
        private System.Windows.Forms.Label _Label60;

        internal virtual System.Windows.Forms.Label Label60
        {
            get
            {
                return this._Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label60 = value;
            }
        }

        /// <summary>
        /// Grid wired only for CellClick, routed to sprValidation_CellClick.
        /// </summary>
        [AccessedThroughProperty("sprValidation")]
        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return this._sprValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // CellClick uses FarPoint's CellClickEventHandler. The same delegate value is used
                // for the removal from the old grid and the addition to the new one.
                FarPoint.Win.Spread.CellClickEventHandler value1 = new FarPoint.Win.Spread.CellClickEventHandler(sprValidation_CellClick);

                if (this._sprValidation != null)
                {
                    this._sprValidation.CellClick -= value1;
                }

                this._sprValidation = value;

                if (this._sprValidation != null)
                {
                    this._sprValidation.CellClick += value1;
                }
            }
        }

        /// <summary>
        /// Sheet view of sprValidation, stored without wiring.
        /// </summary>
        [AccessedThroughProperty("sprValidation_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return this._sprValidation_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprValidation_Sheet1 = value;
            }
        }

        /// <summary>
        /// Context menu strip. Its setter attaches nothing to the menu itself; its items are wired
        /// one by one through their own properties.
        /// </summary>
        [AccessedThroughProperty("mnuOption")]
        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return this._mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mnuOption = value;
            }
        }

        /// <summary>
        /// Menu item whose Click goes to mnuInsertRow_Click.
        /// </summary>
        [AccessedThroughProperty("mnuInsertRow")]
        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return this._mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler equality by method and target lets this fresh delegate unsubscribe the
                // one added when the previous item was assigned.
                EventHandler value1 = new EventHandler(mnuInsertRow_Click);

                if (this._mnuInsertRow != null)
                {
                    this._mnuInsertRow.Click -= value1;
                }

                this._mnuInsertRow = value;

                if (this._mnuInsertRow != null)
                {
                    this._mnuInsertRow.Click += value1;
                }
            }
        }

        /// <summary>
        /// Menu item whose Click goes to mnuDeleteRow_Click. Replacing the item moves the handler,
        /// so only the current item triggers it.
        /// </summary>
        [AccessedThroughProperty("mnuDeleteRow")]
        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return this._mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuDeleteRow_Click);

                if (this._mnuDeleteRow != null)
                {
                    this._mnuDeleteRow.Click -= value1;
                }

                this._mnuDeleteRow = value;

                if (this._mnuDeleteRow != null)
                {
                    this._mnuDeleteRow.Click += value1;
                }
            }
        }

        /// <summary>
        /// Menu item whose Click goes to mnuPreview_Click.
        /// </summary>
        [AccessedThroughProperty("mnuPreview")]
        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        internal virtual ToolStripMenuItem mnuPreview
        {
            get
            {
                return this._mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPreview_Click);

                if (this._mnuPreview != null)
                {
                    this._mnuPreview.Click -= value1;
                }

                this._mnuPreview = value;

                if (this._mnuPreview != null)
                {
                    this._mnuPreview.Click += value1;
                }
            }
        }

        /// <summary>
        /// Menu item whose Click goes to mnuPrint_Click.
        /// </summary>
        [AccessedThroughProperty("mnuPrint")]
        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        internal virtual ToolStripMenuItem mnuPrint
        {
            get
            {
                return this._mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPrint_Click);

                if (this._mnuPrint != null)
                {
                    this._mnuPrint.Click -= value1;
                }

                this._mnuPrint = value;

                if (this._mnuPrint != null)
                {
                    this._mnuPrint.Click += value1;
                }
            }
        }

        /// <summary>
        /// Unlike the other labels in this form, this one has a Click handler, Label49_Click, so
        /// its setter does the same detach, store, attach steps as the buttons.
        /// </summary>
        [AccessedThroughProperty("Label49")]
        private System.Windows.Forms.Label _Label49;

        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return this._Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(Label49_Click);

                if (this._Label49 != null)
                {
                    this._Label49.Click -= value1;
                }

                this._Label49 = value;

                if (this._Label49 != null)
                {
                    this._Label49.Click += value1;
                }
            }
        }

        /// <summary>
        /// Plain text box; assigning a new one does not move any handler.
        /// </summary>
        [AccessedThroughProperty("txtDeduction")]
        private System.Windows.Forms.TextBox _txtDeduction;

        internal virtual System.Windows.Forms.TextBox txtDeduction
        {
            get
            {
                return this._txtDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeduction = value;
            }
        }

        /// <summary>
        /// Picture box wired for Click only. No MouseEnter handler is attached, unlike most other
        /// picture boxes in this form.
        /// </summary>
        [AccessedThroughProperty("PicDSC")]
        private System.Windows.Forms.PictureBox _PicDSC;

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get
            {
                return this._PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only one delegate is needed, so only one event is removed from the old picture
                // box and added to the new one.
                EventHandler value1 = new EventHandler(PicDSC_Click);

                if (this._PicDSC != null)
                {
                    this._PicDSC.Click -= value1;
                }

                this._PicDSC = value;

                if (this._PicDSC != null)
                {
                    this._PicDSC.Click += value1;
                }
            }
        }

        /// <summary>
        /// Plain label property with storage only.
        /// </summary>
        [AccessedThroughProperty("Label100")]
        private System.Windows.Forms.Label _Label100;

        internal virtual System.Windows.Forms.Label Label100
        {
            get
            {
                return this._Label100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label100 = value;
            }
        }

        [AccessedThroughProperty("Label98")]
        private System.Windows.Forms.Label _Label98;

        internal virtual System.Windows.Forms.Label Label98
        {
            get
            {
                return this._Label98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label98 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged goes to txtTotal44AE_TextChanged. Any text change, including
        /// one made from code, raises that event on the stored text box.
        /// </summary>
        [AccessedThroughProperty("txtTotal44AE")]
        private System.Windows.Forms.TextBox _txtTotal44AE;

        internal virtual System.Windows.Forms.TextBox txtTotal44AE
        {
            get
            {
                return this._txtTotal44AE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // As with txt87A, the delegate is rebuilt on each set and matched by method and
                // target when it is removed.
                EventHandler value1 = new EventHandler(txtTotal44AE_TextChanged);

                if (this._txtTotal44AE != null)
                {
                    this._txtTotal44AE.TextChanged -= value1;
                }

                this._txtTotal44AE = value;

                if (this._txtTotal44AE != null)
                {
                    this._txtTotal44AE.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Text box whose TextChanged goes to txtSalaryInterestPaid_TextChanged.
        /// </summary>
        [AccessedThroughProperty("txtSalaryInterestPaid")]
        private System.Windows.Forms.TextBox _txtSalaryInterestPaid;

        internal virtual System.Windows.Forms.TextBox txtSalaryInterestPaid
        {
            get
            {
                return this._txtSalaryInterestPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtSalaryInterestPaid_TextChanged);

                if (this._txtSalaryInterestPaid != null)
                {
                    this._txtSalaryInterestPaid.TextChanged -= value1;
                }

                this._txtSalaryInterestPaid = value;

                if (this._txtSalaryInterestPaid != null)
                {
                    this._txtSalaryInterestPaid.TextChanged += value1;
                }
            }
        }

        [AccessedThroughProperty("Label57")]
        private System.Windows.Forms.Label _Label57;

        internal virtual System.Windows.Forms.Label Label57
        {
            get
            {
                return this._Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label57 = value;
            }
        }

        /// <summary>
        /// Plain text box; its setter attaches no handler.
        /// </summary>
        [AccessedThroughProperty("txtTotAdvTxAmt")]
        private System.Windows.Forms.TextBox _txtTotAdvTxAmt;

        internal virtual System.Windows.Forms.TextBox txtTotAdvTxAmt
        {
            get
            {
                return this._txtTotAdvTxAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotAdvTxAmt = value;
            }
        }

        /// <summary>
        /// Grid wired to four handlers: sprTaxPayment_Change, sprTaxPayment_EditChange,
        /// sprTaxPayment_Advance and sprTaxPayment_MouseDown.
        /// </summary>
        [AccessedThroughProperty("sprTaxPayment")]
        private FarPoint.Win.Spread.FpSpread _sprTaxPayment;

        internal virtual FarPoint.Win.Spread.FpSpread sprTaxPayment
        {
            get
            {
                return this._sprTaxPayment;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(sprTaxPayment_Change);
                // EditChange uses FarPoint's EditorNotifyEventHandler. It is subscribed alongside
                // Change, so two separate handlers on this grid receive edit-related
                // notifications.
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTaxPayment_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprTaxPayment_Advance);
                MouseEventHandler value4 = new MouseEventHandler(sprTaxPayment_MouseDown);

                // All four handlers are removed from the old grid before the swap. Leaving any one
                // attached would let the discarded grid keep calling into this form.
                if (this._sprTaxPayment != null)
                {
                    this._sprTaxPayment.Change -= value1;
                    this._sprTaxPayment.EditChange -= value2;
                    this._sprTaxPayment.Advance -= value3;
                    this._sprTaxPayment.MouseDown -= value4;
                }

                this._sprTaxPayment = value;

                // The four handlers are added to the new grid. A grid passed in twice ends up with
                // one subscription per event, because each event is first removed and then
                // re-added.
                if (this._sprTaxPayment != null)
                {
                    this._sprTaxPayment.Change += value1;
                    this._sprTaxPayment.EditChange += value2;
                    this._sprTaxPayment.Advance += value3;
                    this._sprTaxPayment.MouseDown += value4;
                }
            }
        }
    }
}
