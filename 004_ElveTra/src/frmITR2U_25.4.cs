/*
 * Part of a Windows Forms form class that holds control fields, most of them FarPoint
 * spreadsheets, text boxes, labels and picture-box buttons, each wrapped in a property. A property
 * whose control raises events rebuilds that wiring in its setter. It removes its handlers from the
 * control it held before, stores the new control, and then adds the same handlers to the new one.
 * This keeps the form's event handling tied to whichever instance is assigned at the moment.
 * Properties without handlers only store the reference. Every setter is synchronized on the form
 * instance, so two assignments to one property cannot interleave their remove, store and add
 * steps.
 */
namespace ElveTra
{
    using global::System;
    using global::System.Runtime.CompilerServices;
    using global::System.Windows.Forms;
    using global::FarPoint.Win.Spread;

    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// The attribute names the property that wraps this field. Code inside the form that writes
        /// the field directly skips the setter's rewiring. A box replaced that way would not raise
        /// txtTotalLTCG_TextChanged, and the old box would keep raising it.
        /// </summary>
        [AccessedThroughProperty("txtTotalCGSTCG")]
        TextBox _txtTotalCGSTCG;

        [AccessedThroughProperty("Label127")]
        Label _Label127;

        [AccessedThroughProperty("Label128")]
        Label _Label128;

        [AccessedThroughProperty("txtTCSPaid")]
        TextBox _txtTCSPaid;

        [AccessedThroughProperty("Label162")]
        Label _Label162;

        [AccessedThroughProperty("txTownedPropertyValue")]
        TextBox _txTownedPropertyValue;

        [AccessedThroughProperty("Label171")]
        Label _Label171;

        [AccessedThroughProperty("txtTotalTCS")]
        TextBox _txtTotalTCS;

        [AccessedThroughProperty("Label172")]
        Label _Label172;

        [AccessedThroughProperty("Label173")]
        Label _Label173;

        [AccessedThroughProperty("Label176")]
        Label _Label176;

        [AccessedThroughProperty("txtSITAXTotal")]
        TextBox _txtSITAXTotal;

        /// <summary>
        /// Backing field for the validation grid. Its CellClick handler is attached only when a
        /// value goes through the sprValidation property.
        /// </summary>
        [AccessedThroughProperty("sprValidation")]
        FpSpread _sprValidation;

        [AccessedThroughProperty("sprValidation_Sheet1")]
        SheetView _sprValidation_Sheet1;

        [AccessedThroughProperty("Label199")]
        Label _Label199;

        /// <summary>
        /// Backing field for the grid whose property attaches seven handlers. Assign it only
        /// through sprTDS26QB so that all seven move together.
        /// </summary>
        [AccessedThroughProperty("sprTDS26QB")]
        FpSpread _sprTDS26QB;

        [AccessedThroughProperty("sprTDS26QB_Sheet1")]
        SheetView _sprTDS26QB_Sheet1;

        [AccessedThroughProperty("txtSellerTDS")]
        TextBox _txtSellerTDS;

        [AccessedThroughProperty("Label197")]
        Label _Label197;

        [AccessedThroughProperty("picValidateJson")]
        PictureBox _picValidateJson;

        [AccessedThroughProperty("PicPrint")]
        PictureBox _PicPrint;

        [AccessedThroughProperty("PicFillFrmComputation")]
        PictureBox _PicFillFrmComputation;

        [AccessedThroughProperty("PicValidateData")]
        PictureBox _PicValidateData;

        [AccessedThroughProperty("PicUploadReturn")]
        PictureBox _PicUploadReturn;

        [AccessedThroughProperty("PicImportJson")]
        PictureBox _PicImportJson;

        [AccessedThroughProperty("PicGenerateJson")]
        PictureBox _PicGenerateJson;

        [AccessedThroughProperty("PicPreview")]
        PictureBox _PicPreview;

        [AccessedThroughProperty("PicSave")]
        PictureBox _PicSave;

        [AccessedThroughProperty("txtIntermediaryCity")]
        TextBox _txtIntermediaryCity;

        [AccessedThroughProperty("txtIntemediaryName")]
        TextBox _txtIntemediaryName;

        [AccessedThroughProperty("chkERI")]
        CheckBox _chkERI;

        [AccessedThroughProperty("mskNoticeDate")]
        MaskedTextBox _mskNoticeDate;

        [AccessedThroughProperty("Label204")]
        Label _Label204;

        [AccessedThroughProperty("sprCGSetOffLOsses")]
        FpSpread _sprCGSetOffLOsses;

        [AccessedThroughProperty("sprCGSetOffLOsses_Sheet1")]
        SheetView _sprCGSetOffLOsses_Sheet1;

        [AccessedThroughProperty("PicNonEReturnAckno")]
        PictureBox _PicNonEReturnAckno;

        [AccessedThroughProperty("txtAadharNo")]
        TextBox _txtAadharNo;

        [AccessedThroughProperty("Label206")]
        Label _Label206;

        [AccessedThroughProperty("Label207")]
        Label _Label207;

        [AccessedThroughProperty("sprSchBA")]
        FpSpread _sprSchBA;

        [AccessedThroughProperty("sprSchBA_Sheet1")]
        SheetView _sprSchBA_Sheet1;

        [AccessedThroughProperty("sprOS2")]
        FpSpread _sprOS2;

        [AccessedThroughProperty("sprOS2_Sheet1")]
        SheetView _sprOS2_Sheet1;

        [AccessedThroughProperty("Label209")]
        Label _Label209;

        [AccessedThroughProperty("Label234")]
        Label _Label234;

        [AccessedThroughProperty("txtDTAA")]
        TextBox _txtDTAA;

        [AccessedThroughProperty("txtNetAgriIncome")]
        TextBox _txtNetAgriIncome;

        /// <summary>
        /// Edits to this box run txtTotalLTCG_TextChanged, the handler named in the setter, and not
        /// a method named after this box.
        /// </summary>
        internal virtual TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }
            // Synchronized on an instance member locks the form object itself. Assignments to any
            // of these properties on one form therefore run one at a time, not just assignments to
            // this property.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set. Removing it still detaches the earlier
                // subscription, because delegates compare equal when their target object and
                // method match, not by reference.
                var value2 = new EventHandler(txtTotalLTCG_TextChanged);
                var textBox = _txtTotalCGSTCG;
                // Detaching before storing keeps the subscription count at one. For example,
                // assigning the same box twice removes the handler and then adds it back, leaving
                // one subscription instead of two.
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtTotalCGSTCG = value;
                textBox = _txtTotalCGSTCG;
                // Assigning null detaches the old box and attaches to nothing. The getter then
                // returns null, and no TextChanged handler stays wired through this property.
                if (textBox is not null) textBox.TextChanged += value2;
            }
        }

        /// <summary>
        /// This property has no event wiring. It stores any value, including null, and returns it
        /// unchanged.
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
        /// TextChanged on this box runs txtAdvTaxPaid_TextChanged. Any recalculation that method
        /// performs also happens when this box is edited.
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
                // The handler is built before the old box is read, so the same delegate value is
                // used for both the removal and the addition.
                var value2 = new EventHandler(txtAdvTaxPaid_TextChanged);
                var textBox = _txtTCSPaid;
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox is not null) textBox.TextChanged += value2;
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
        /// This property only stores the reference. Typing into this box triggers no handler
        /// through this property.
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
        /// Edits to this box run txtTotalTCS_TextChanged. Replacing the box through this property
        /// moves that hook to the new instance.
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
                // The remove-store-add steps match the other text box setters. Nulls on either
                // side are skipped by the is-not-null checks.
                var value2 = new EventHandler(txtTotalTCS_TextChanged);
                var textBox = _txtTotalTCS;
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtTotalTCS = value;
                textBox = _txtTotalTCS;
                if (textBox is not null) textBox.TextChanged += value2;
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
        /// TextChanged on this box runs txtSITAXTotal_TextChanged, and the wiring follows whichever
        /// box is assigned here.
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
                var value2 = new EventHandler(txtSITAXTotal_TextChanged);
                var textBox = _txtSITAXTotal;
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtSITAXTotal = value;
                textBox = _txtSITAXTotal;
                if (textBox is not null) textBox.TextChanged += value2;
            }
        }

        /// <summary>
        /// Only CellClick is handled for this grid, through the FarPoint CellClickEventHandler
        /// delegate. No change or edit events are wired here.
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
                // If a grid is stored in the field without using this setter,
                // sprValidation_CellClick will not fire for clicks on it.
                var value2 = new CellClickEventHandler(sprValidation_CellClick);
                var fpSpread = _sprValidation;
                if (fpSpread is not null) fpSpread.CellClick -= value2;
                _sprValidation = value;
                fpSpread = _sprValidation;
                if (fpSpread is not null) fpSpread.CellClick += value2;
            }
        }

        /// <summary>
        /// Storing a sheet here does not attach it to sprValidation. The setter only records the
        /// reference, so the grid and this property can hold different sheets.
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
        /// This setter wires seven handlers to one grid. Advance, Change and the two editor
        /// notifications come from the FarPoint grid, while MouseDown, Enter and Leave come from
        /// the base Control.
        /// </summary>
        internal virtual FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All seven delegates are built before the old grid is touched, so the remove
                // block and the add block use equal delegates.
                var value2 = new AdvanceEventHandler(sprTDS26QB_Advance);
                var value3 = new ChangeEventHandler(sprTDS26QB_Change);
                var value4 = new MouseEventHandler(sprTDS26QB_MouseDown);
                var value5 = new EventHandler(sprTDS26QB_Enter);
                var value6 = new EventHandler(sprTDS26QB_Leave);
                var value7 = new EditorNotifyEventHandler(sprTDS26QB_EditChange);
                var value8 = new EditorNotifyEventHandler(sprTDS26QB_ComboCloseUp);
                var fpSpread = _sprTDS26QB;
                // MouseDown, Enter and Leave are reached through a cast to Control. That binds
                // each subscription to the event as Control declares it, rather than to any
                // same-named member the spreadsheet type declares. The add block uses the same
                // casts, so each removal matches its addition.
                if (fpSpread is not null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                    ((Control)fpSpread).Enter -= value5;
                    ((Control)fpSpread).Leave -= value6;
                    fpSpread.EditChange -= value7;
                    fpSpread.ComboCloseUp -= value8;
                }
                // The swap happens between the two blocks. A grid stored with null-safe checks on
                // both sides can be replaced by null, which detaches all seven handlers.
                _sprTDS26QB = value;
                fpSpread = _sprTDS26QB;
                // The add block mirrors the remove block event for event. Adding an event here
                // without also removing it above would leave the old grid firing that handler
                // after a swap.
                if (fpSpread is not null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    ((Control)fpSpread).MouseDown += value4;
                    ((Control)fpSpread).Enter += value5;
                    ((Control)fpSpread).Leave += value6;
                    fpSpread.EditChange += value7;
                    fpSpread.ComboCloseUp += value8;
                }
            }
        }

        /// <summary>
        /// This property only stores the reference and does not link the sheet to sprTDS26QB.
        /// </summary>
        internal virtual SheetView sprTDS26QB_Sheet1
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
        /// Edits to this box run txtTotalTDS16_TextChanged, the handler named in the setter.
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
                // The same remove-before-add order means reassigning this box never leaves two
                // subscriptions to txtTotalTDS16_TextChanged.
                var value2 = new EventHandler(txtTotalTDS16_TextChanged);
                var textBox = _txtSellerTDS;
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtSellerTDS = value;
                textBox = _txtSellerTDS;
                if (textBox is not null) textBox.TextChanged += value2;
            }
        }

        /// <summary>
        /// This label property has no event wiring and only stores the reference.
        /// </summary>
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
        /// This picture box is used as a clickable button. Click runs picValidateXML_Click and
        /// MouseEnter runs picValidateXML_MouseEnter, both named in the setter.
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
                // Two delegates are paired per picture box. Both are removed from the old instance
                // and then both are added to the new one, so click and hover handling stay
                // together.
                var value2 = new EventHandler(picValidateXML_Click);
                var value3 = new EventHandler(picValidateXML_MouseEnter);
                var pictureBox = _picValidateJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _picValidateJson = value;
                pictureBox = _picValidateJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click runs PicPrint_Click and MouseEnter runs PicPrint_MouseEnter. Replacing the picture
        /// box through this property moves both.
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
                var value2 = new EventHandler(PicPrint_Click);
                var value3 = new EventHandler(PicPrint_MouseEnter);
                var pictureBox = _PicPrint;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicPrint = value;
                pictureBox = _PicPrint;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box run PicFillFrmComputation_Click and
        /// PicFillFrmComputation_MouseEnter.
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
                var value2 = new EventHandler(PicFillFrmComputation_Click);
                var value3 = new EventHandler(PicFillFrmComputation_MouseEnter);
                var pictureBox = _PicFillFrmComputation;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicFillFrmComputation = value;
                pictureBox = _PicFillFrmComputation;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box run PicValidateData_Click and
        /// PicValidateData_MouseEnter.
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
                var value2 = new EventHandler(PicValidateData_Click);
                var value3 = new EventHandler(PicValidateData_MouseEnter);
                var pictureBox = _PicValidateData;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicValidateData = value;
                pictureBox = _PicValidateData;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box run PicUploadReturn_Click and
        /// PicUploadReturn_MouseEnter.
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
                var value2 = new EventHandler(PicUploadReturn_Click);
                var value3 = new EventHandler(PicUploadReturn_MouseEnter);
                var pictureBox = _PicUploadReturn;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicUploadReturn = value;
                pictureBox = _PicUploadReturn;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// The handlers attached here are PicImportXML_Click and PicImportXML_MouseEnter, as named
        /// in the setter.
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
                var value2 = new EventHandler(PicImportXML_Click);
                var value3 = new EventHandler(PicImportXML_MouseEnter);
                var pictureBox = _PicImportJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicImportJson = value;
                pictureBox = _PicImportJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// The Click handler here is PicGenerateJson_Click, while the MouseEnter handler is
        /// PicGenerateXML_MouseEnter. The two names differ, but both follow the box together.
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
                var value2 = new EventHandler(PicGenerateJson_Click);
                var value3 = new EventHandler(PicGenerateXML_MouseEnter);
                var pictureBox = _PicGenerateJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicGenerateJson = value;
                pictureBox = _PicGenerateJson;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box run PicPreview_Click and PicPreview_MouseEnter.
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
                var value2 = new EventHandler(PicPreview_Click);
                var value3 = new EventHandler(PicPreview_MouseEnter);
                var pictureBox = _PicPreview;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicPreview = value;
                pictureBox = _PicPreview;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box run PicSave_Click and PicSave_MouseEnter.
        /// Assigning null detaches both.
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
                var value2 = new EventHandler(PicSave_Click);
                var value3 = new EventHandler(PicSave_MouseEnter);
                var pictureBox = _PicSave;
                if (pictureBox is not null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }
                _PicSave = value;
                pictureBox = _PicSave;
                if (pictureBox is not null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        /// <summary>
        /// This property only stores the reference, and no handler is tied to the box through it.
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

        /// <summary>
        /// This property only stores the reference. The spelling txtIntemediaryName is the member
        /// name other code must use.
        /// </summary>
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

        /// <summary>
        /// No CheckedChanged handler is wired here. Toggling the box triggers nothing through this
        /// property, and its state has to be read when needed.
        /// </summary>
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
        /// This property only stores the reference. No validation or change handler is attached to
        /// the masked box here.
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
        /// Only Change is handled for this grid, so cell edits run sprCGSetOffLOsses_Change. The
        /// setter follows the same remove-store-add order as the others.
        /// </summary>
        internal virtual FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new ChangeEventHandler(sprCGSetOffLOsses_Change);
                var fpSpread = _sprCGSetOffLOsses;
                if (fpSpread is not null) fpSpread.Change -= value2;
                _sprCGSetOffLOsses = value;
                fpSpread = _sprCGSetOffLOsses;
                if (fpSpread is not null) fpSpread.Change += value2;
            }
        }

        /// <summary>
        /// This property only stores the reference and does not bind the sheet to
        /// sprCGSetOffLOsses.
        /// </summary>
        internal virtual SheetView sprCGSetOffLOsses_Sheet1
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

        /// <summary>
        /// MouseEnter is subscribed before Click here, the reverse of the other picture boxes. The
        /// two are separate events, so the order has no effect on which handler runs.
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
                var value2 = new EventHandler(PicNonEReturnAckno_MouseEnter);
                var value3 = new EventHandler(PicNonEReturnAckno_Click);
                var pictureBox = _PicNonEReturnAckno;
                if (pictureBox is not null)
                {
                    pictureBox.MouseEnter -= value2;
                    pictureBox.Click -= value3;
                }
                _PicNonEReturnAckno = value;
                pictureBox = _PicNonEReturnAckno;
                if (pictureBox is not null)
                {
                    pictureBox.MouseEnter += value2;
                    pictureBox.Click += value3;
                }
            }
        }

        /// <summary>
        /// This property only stores the reference. No TextChanged hook is attached, so edits here
        /// trigger no handler through this property.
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
        /// This grid handles MouseDown through Control and Advance through the FarPoint grid. Both
        /// move together on reassignment.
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
                // MouseDown uses the standard Windows Forms MouseEventHandler, and Advance uses
                // the FarPoint AdvanceEventHandler. The cast in each block binds MouseDown to
                // Control's event.
                var value2 = new MouseEventHandler(sprSchBA_MouseDown);
                var value3 = new AdvanceEventHandler(sprSchBA_Advance);
                var fpSpread = _sprSchBA;
                if (fpSpread is not null)
                {
                    ((Control)fpSpread).MouseDown -= value2;
                    fpSpread.Advance -= value3;
                }
                _sprSchBA = value;
                fpSpread = _sprSchBA;
                if (fpSpread is not null)
                {
                    ((Control)fpSpread).MouseDown += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        /// <summary>
        /// This property only stores the reference and does not attach the sheet to sprSchBA.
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
        /// The setter wires six handlers to this grid. The handler names sprOs2_ComboCloseUp and
        /// spros2_Change differ in case from the other sprOS2 handlers and must be referenced
        /// exactly as written.
        /// </summary>
        internal virtual FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EditorNotifyEventHandler(sprOs2_ComboCloseUp);
                var value3 = new ChangeEventHandler(spros2_Change);
                var value4 = new MouseEventHandler(sprOS2_MouseDown);
                var value5 = new EventHandler(sprOS2_Leave);
                var value6 = new EventHandler(sprOS2_Enter);
                var value7 = new AdvanceEventHandler(sprOS2_Advance);
                // The remove block lists the six events in the same order as the add block below,
                // with Leave before Enter in both.
                var fpSpread = _sprOS2;
                if (fpSpread is not null)
                {
                    fpSpread.ComboCloseUp -= value2;
                    fpSpread.Change -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                    ((Control)fpSpread).Leave -= value5;
                    ((Control)fpSpread).Enter -= value6;
                    fpSpread.Advance -= value7;
                }
                // Storing between the blocks ensures the old grid loses all six handlers before
                // the new one gains them.
                _sprOS2 = value;
                fpSpread = _sprOS2;
                if (fpSpread is not null)
                {
                    fpSpread.ComboCloseUp += value2;
                    fpSpread.Change += value3;
                    ((Control)fpSpread).MouseDown += value4;
                    ((Control)fpSpread).Leave += value5;
                    ((Control)fpSpread).Enter += value6;
                    fpSpread.Advance += value7;
                }
            }
        }

        /// <summary>
        /// This property only stores the reference and does not bind the sheet to sprOS2.
        /// </summary>
        internal virtual SheetView sprOS2_Sheet1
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
        /// Three handlers are attached to this box's TextChanged event:
        /// txtWinningFromLotteries_TextChanged, txtOtherGrossIncome_TextChanged and
        /// txtDTAA_TextChanged. One edit runs all three.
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
                var value2 = new EventHandler(txtWinningFromLotteries_TextChanged);
                var value3 = new EventHandler(txtOtherGrossIncome_TextChanged);
                var value4 = new EventHandler(txtDTAA_TextChanged);
                var textBox = _txtDTAA;
                // All three are removed before the swap. Removing only some would leave the old
                // box raising the others.
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                    textBox.TextChanged -= value4;
                }
                _txtDTAA = value;
                textBox = _txtDTAA;
                if (textBox is not null)
                {
                    // Multicast handlers run in the order they were added. Each edit therefore
                    // runs the lotteries handler first, then the other-gross-income handler, then
                    // txtDTAA_TextChanged. Reordering these lines changes that sequence.
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                    textBox.TextChanged += value4;
                }
            }
        }

        /// <summary>
        /// Edits to this box run txtNetAgriIncome_TextChanged, and the hook follows the box
        /// assigned through this property.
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
                var value2 = new EventHandler(txtNetAgriIncome_TextChanged);
                var textBox = _txtNetAgriIncome;
                if (textBox is not null) textBox.TextChanged -= value2;
                _txtNetAgriIncome = value;
                textBox = _txtNetAgriIncome;
                // Attaching after the store means a null assignment adds nothing, while a non-null
                // box gets exactly one subscription.
                if (textBox is not null) textBox.TextChanged += value2;
            }
        }
    }
}
