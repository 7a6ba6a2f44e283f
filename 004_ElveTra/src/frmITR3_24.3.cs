using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// AccessedThroughProperty names the property that wraps this field. If a property is
        /// renamed, the string here must change with it, or tools that read the attribute will
        /// point at a name that no longer exists.
        /// </summary>
        [AccessedThroughProperty("Label286")]
        private Label _Label286;
        [AccessedThroughProperty("Label30")]
        private Label _Label30;
        [AccessedThroughProperty("Label289")]
        private Label _Label289;
        [AccessedThroughProperty("Label282")]
        private Label _Label282;
        [AccessedThroughProperty("Label281")]
        private Label _Label281;
        [AccessedThroughProperty("Label280")]
        private Label _Label280;
        [AccessedThroughProperty("Label279")]
        private Label _Label279;
        [AccessedThroughProperty("Label284")]
        private Label _Label284;
        [AccessedThroughProperty("Label283")]
        private Label _Label283;
        [AccessedThroughProperty("lblDITLogin")]
        private Label _lblDITLogin;
        [AccessedThroughProperty("txtBP115BBF")]
        private TextBox _txtBP115BBF;
        [AccessedThroughProperty("Label177")]
        private Label _Label177;
        [AccessedThroughProperty("Label295")]
        private Label _Label295;
        [AccessedThroughProperty("Label293")]
        private Label _Label293;
        [AccessedThroughProperty("txtTotSurcharge")]
        private TextBox _txtTotSurcharge;
        [AccessedThroughProperty("txtSurcharge25per")]
        private TextBox _txtSurcharge25per;
        [AccessedThroughProperty("txtScheduleAL")]
        private TextBox _txtScheduleAL;
        [AccessedThroughProperty("Label298")]
        private Label _Label298;
        [AccessedThroughProperty("sprImmovableAsset")]
        private FpSpread _sprImmovableAsset;
        [AccessedThroughProperty("sprImmovableAsset_Sheet1")]
        private SheetView _sprImmovableAsset_Sheet1;
        [AccessedThroughProperty("Label299")]
        private Label _Label299;
        [AccessedThroughProperty("sprAOPDetails")]
        private FpSpread _sprAOPDetails;
        [AccessedThroughProperty("sprAOPDetails_Sheet1")]
        private SheetView _sprAOPDetails_Sheet1;
        [AccessedThroughProperty("sprSchAlMobable")]
        private FpSpread _sprSchAlMobable;
        [AccessedThroughProperty("sprSchAlMobable_Sheet1")]
        private SheetView _sprSchAlMobable_Sheet1;
        [AccessedThroughProperty("txtAuditFirmRegNo")]
        private TextBox _txtAuditFirmRegNo;
        [AccessedThroughProperty("Label301")]
        private Label _Label301;
        [AccessedThroughProperty("sprBankForeign")]
        private FpSpread _sprBankForeign;
        [AccessedThroughProperty("sprBankForeign_Sheet1")]
        private SheetView _sprBankForeign_Sheet1;
        [AccessedThroughProperty("Label256")]
        private Label _Label256;
        [AccessedThroughProperty("msk92E")]
        private MaskedTextBox _msk92E;
        [AccessedThroughProperty("chk92E")]
        private CheckBox _chk92E;
        [AccessedThroughProperty("picFin")]
        private PictureBox _picFin;
        [AccessedThroughProperty("txtInt234F")]
        private TextBox _txtInt234F;
        [AccessedThroughProperty("Label305")]
        private Label _Label305;
        [AccessedThroughProperty("Label110")]
        private Label _Label110;
        [AccessedThroughProperty("txtOSDed59")]
        private TextBox _txtOSDed59;
        [AccessedThroughProperty("txtOSDed58")]
        private TextBox _txtOSDed58;
        [AccessedThroughProperty("Label307")]
        private Label _Label307;
        [AccessedThroughProperty("Label308")]
        private Label _Label308;
        [AccessedThroughProperty("txtOSDed59RaceHor")]
        private TextBox _txtOSDed59RaceHor;
        [AccessedThroughProperty("txtOSDed58RaceHor")]
        private TextBox _txtOSDed58RaceHor;
        [AccessedThroughProperty("Label309")]
        private Label _Label309;
        [AccessedThroughProperty("Label310")]
        private Label _Label310;
        [AccessedThroughProperty("Label311")]
        private Label _Label311;
        [AccessedThroughProperty("txtSchICDSTotalNegative")]
        private TextBox _txtSchICDSTotalNegative;
        [AccessedThroughProperty("btnBussMaster")]
        private Button _btnBussMaster;
        [AccessedThroughProperty("txtSTCGDTAARate")]
        private TextBox _txtSTCGDTAARate;
        [AccessedThroughProperty("Label312")]
        private Label _Label312;
        [AccessedThroughProperty("Label313")]
        private Label _Label313;
        [AccessedThroughProperty("txtLTCGDTAARate")]
        private TextBox _txtLTCGDTAARate;
        [AccessedThroughProperty("sprOtherAllowanceDetails")]
        private FpSpread _sprOtherAllowanceDetails;
        [AccessedThroughProperty("sprOtherAllowanceDetails_Sheet1")]
        private SheetView _sprOtherAllowanceDetails_Sheet1;
        [AccessedThroughProperty("txtTotalSTCGDTAA")]
        private TextBox _txtTotalSTCGDTAA;
        [AccessedThroughProperty("Label314")]
        private Label _Label314;
        [AccessedThroughProperty("txtSTCGSpecialRateIndiaDTAA")]
        private TextBox _txtSTCGSpecialRateIndiaDTAA;
        [AccessedThroughProperty("txtSTCGNotChargeableToTaxDTAA")]
        private TextBox _txtSTCGNotChargeableToTaxDTAA;

        /// <summary>
        /// All control properties follow one pattern. The backing field is set only through the
        /// property, so any handler wiring stays in step with the control actually held. Properties
        /// with a one-line setter attach no events here, and changes to those controls raise
        /// nothing through this part.
        /// </summary>
        internal virtual Label Label286
        {
            get { return _Label286; }
            // Synchronized locks on the form instance, so two setters cannot interleave. Getters
            // take no lock and may read a field while another thread is replacing it.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label286 = value; }
        }

        internal virtual Label Label30
        {
            get { return _Label30; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label30 = value; }
        }

        internal virtual Label Label289
        {
            get { return _Label289; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label289 = value; }
        }

        internal virtual Label Label282
        {
            get { return _Label282; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label282 = value; }
        }

        internal virtual Label Label281
        {
            get { return _Label281; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label281 = value; }
        }

        internal virtual Label Label280
        {
            get { return _Label280; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label280 = value; }
        }

        internal virtual Label Label279
        {
            get { return _Label279; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label279 = value; }
        }

        internal virtual Label Label284
        {
            get { return _Label284; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label284 = value; }
        }

        internal virtual Label Label283
        {
            get { return _Label283; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label283 = value; }
        }

        internal virtual Label lblDITLogin
        {
            get { return _lblDITLogin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each set. Removal still works because delegates
                // compare equal when target and method match, so it removes the one added by the
                // earlier set.
                EventHandler clickHandler = lblDITLogin_Click;
                // The handler is detached from the outgoing control before the field is
                // overwritten. Otherwise a replaced control would keep raising clicks into this
                // form, and the form would stay reachable through that control's event list.
                if (_lblDITLogin != null)
                    _lblDITLogin.Click -= clickHandler;
                // Setting the property to null detaches the old control and leaves nothing wired.
                // Setting the same control again removes and re-adds the handler, so it still
                // fires once per click, not twice.
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                    _lblDITLogin.Click += clickHandler;
            }
        }

        internal virtual TextBox txtBP115BBF
        {
            get { return _txtBP115BBF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box shares its TextChanged handler with the box that gives the handler its
                // name. Any change to that handler also changes how edits here are processed.
                EventHandler textChangedHandler = txtPGFromBusiness_TextChanged;
                if (_txtBP115BBF != null)
                    _txtBP115BBF.TextChanged -= textChangedHandler;
                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                    _txtBP115BBF.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label177
        {
            get { return _Label177; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label177 = value; }
        }

        internal virtual Label Label295
        {
            get { return _Label295; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label295 = value; }
        }

        internal virtual Label Label293
        {
            get { return _Label293; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label293 = value; }
        }

        internal virtual TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Surcharge edits go to the handler named for tax payable on rebate, so a new
                // total is driven from there. That handler must keep accepting this box as its
                // sender.
                EventHandler textChangedHandler = txtTaxPybleOnRebate_TextChanged;
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged -= textChangedHandler;
                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged += textChangedHandler;
            }
        }

        internal virtual TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtSurcharge25per_TextChanged;
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged -= textChangedHandler;
                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged += textChangedHandler;
            }
        }

        internal virtual TextBox txtScheduleAL
        {
            get { return _txtScheduleAL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtScheduleAL = value; }
        }

        internal virtual Label Label298
        {
            get { return _Label298; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label298 = value; }
        }

        internal virtual FpSpread sprImmovableAsset
        {
            get { return _sprImmovableAsset; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = sprImmovableAsset_MouseDown;
                AdvanceEventHandler advanceHandler = sprImmovableAsset_Advance;
                if (_sprImmovableAsset != null)
                {
                    ((Control)_sprImmovableAsset).MouseDown -= mouseDownHandler;
                    // Advance is a Spread event with its own delegate type, so it is wired on the
                    // FpSpread directly, without a cast.
                    _sprImmovableAsset.Advance -= advanceHandler;
                }
                _sprImmovableAsset = value;
                if (_sprImmovableAsset != null)
                {
                    ((Control)_sprImmovableAsset).MouseDown += mouseDownHandler;
                    _sprImmovableAsset.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// A sheet view is held apart from its spread but raises no events through this part.
        /// Whatever happens on the sheet reaches the form only through the handlers on the owning
        /// FpSpread.
        /// </summary>
        internal virtual SheetView sprImmovableAsset_Sheet1
        {
            get { return _sprImmovableAsset_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprImmovableAsset_Sheet1 = value; }
        }

        internal virtual Label Label299
        {
            get { return _Label299; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label299 = value; }
        }

        internal virtual FpSpread sprAOPDetails
        {
            get { return _sprAOPDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceHandler = sprAOPDetails_Advance;
                MouseEventHandler mouseDownHandler = sprAOPDetails_MouseDown;
                EventHandler enterHandler = sprAOPDetails_Enter;
                EventHandler leaveHandler = sprAOPDetails_Leave;
                if (_sprAOPDetails != null)
                {
                    // The removals mirror the additions below, one for one. Any event added to
                    // this grid must also be added to the removal block, or replacing the grid
                    // will leave the old one wired.
                    _sprAOPDetails.Advance -= advanceHandler;
                    ((Control)_sprAOPDetails).MouseDown -= mouseDownHandler;
                    ((Control)_sprAOPDetails).Enter -= enterHandler;
                    ((Control)_sprAOPDetails).Leave -= leaveHandler;
                }
                _sprAOPDetails = value;
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance += advanceHandler;
                    ((Control)_sprAOPDetails).MouseDown += mouseDownHandler;
                    ((Control)_sprAOPDetails).Enter += enterHandler;
                    ((Control)_sprAOPDetails).Leave += leaveHandler;
                }
            }
        }

        internal virtual SheetView sprAOPDetails_Sheet1
        {
            get { return _sprAOPDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprAOPDetails_Sheet1 = value; }
        }

        /// <summary>
        /// This grid has no handlers here. Clicks and edits in it raise nothing through this part,
        /// unlike the other spreads.
        /// </summary>
        internal virtual FpSpread sprSchAlMobable
        {
            get { return _sprSchAlMobable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchAlMobable = value; }
        }

        internal virtual SheetView sprSchAlMobable_Sheet1
        {
            get { return _sprSchAlMobable_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchAlMobable_Sheet1 = value; }
        }

        internal virtual TextBox txtAuditFirmRegNo
        {
            get { return _txtAuditFirmRegNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditFirmRegNo = value; }
        }

        internal virtual Label Label301
        {
            get { return _Label301; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label301 = value; }
        }

        internal virtual FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = sprBankForeign_MouseDown;
                AdvanceEventHandler advanceHandler = sprBankForeign_Advance;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown -= mouseDownHandler;
                    _sprBankForeign.Advance -= advanceHandler;
                }
                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    ((Control)_sprBankForeign).MouseDown += mouseDownHandler;
                    _sprBankForeign.Advance += advanceHandler;
                }
            }
        }

        internal virtual SheetView sprBankForeign_Sheet1
        {
            get { return _sprBankForeign_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBankForeign_Sheet1 = value; }
        }

        internal virtual Label Label256
        {
            get { return _Label256; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label256 = value; }
        }

        internal virtual MaskedTextBox msk92E
        {
            get { return _msk92E; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _msk92E = value; }
        }

        internal virtual CheckBox chk92E
        {
            get { return _chk92E; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk92E = value; }
        }

        internal virtual PictureBox picFin
        {
            get { return _picFin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // picFin uses the same detach-then-attach order as the other clickable controls,
                // so swapping the picture box moves the click handler with it.
                EventHandler clickHandler = picFin_Click;
                if (_picFin != null)
                    _picFin.Click -= clickHandler;
                _picFin = value;
                if (_picFin != null)
                    _picFin.Click += clickHandler;
            }
        }

        internal virtual TextBox txtInt234F
        {
            get { return _txtInt234F; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The 234F box reuses the 234A TextChanged handler, so the handler cannot assume
                // which interest box raised the event.
                EventHandler textChangedHandler = txtInt234A_TextChanged;
                if (_txtInt234F != null)
                    _txtInt234F.TextChanged -= textChangedHandler;
                _txtInt234F = value;
                if (_txtInt234F != null)
                    _txtInt234F.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label305
        {
            get { return _Label305; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label305 = value; }
        }

        internal virtual Label Label110
        {
            get { return _Label110; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label110 = value; }
        }

        internal virtual TextBox txtOSDed59
        {
            get { return _txtOSDed59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtOSDed59 and txtOSDed58 both feed the same handler. An edit in either one runs
                // the same recalculation, and the handler sees which box changed only through its
                // sender.
                EventHandler textChangedHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed59 != null)
                    _txtOSDed59.TextChanged -= textChangedHandler;
                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                    _txtOSDed59.TextChanged += textChangedHandler;
            }
        }

        internal virtual TextBox txtOSDed58
        {
            get { return _txtOSDed58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed58 != null)
                    _txtOSDed58.TextChanged -= textChangedHandler;
                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                    _txtOSDed58.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label307
        {
            get { return _Label307; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label307 = value; }
        }

        internal virtual Label Label308
        {
            get { return _Label308; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label308 = value; }
        }

        internal virtual TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both race-horse deduction boxes share txtReceiptRaceHorse_TextChanged, so a
                // change to that handler affects both fields together.
                EventHandler textChangedHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed59RaceHor != null)
                    _txtOSDed59RaceHor.TextChanged -= textChangedHandler;
                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                    _txtOSDed59RaceHor.TextChanged += textChangedHandler;
            }
        }

        internal virtual TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed58RaceHor != null)
                    _txtOSDed58RaceHor.TextChanged -= textChangedHandler;
                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                    _txtOSDed58RaceHor.TextChanged += textChangedHandler;
            }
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

        internal virtual TextBox txtSchICDSTotalNegative
        {
            get { return _txtSchICDSTotalNegative; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchICDSTotalNegative = value; }
        }

        internal virtual Button btnBussMaster
        {
            get { return _btnBussMaster; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Replacing the button moves btnBussMaster_Click to the new button and removes it
                // from the old one, so the handler runs once per click.
                EventHandler clickHandler = btnBussMaster_Click;
                if (_btnBussMaster != null)
                    _btnBussMaster.Click -= clickHandler;
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                    _btnBussMaster.Click += clickHandler;
            }
        }

        /// <summary>
        /// The treaty-rate boxes and the STCG total have no TextChanged handler, so editing them
        /// here does not trigger any recalculation through this part.
        /// </summary>
        internal virtual TextBox txtSTCGDTAARate
        {
            get { return _txtSTCGDTAARate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSTCGDTAARate = value; }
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

        internal virtual TextBox txtLTCGDTAARate
        {
            get { return _txtLTCGDTAARate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLTCGDTAARate = value; }
        }

        internal virtual FpSpread sprOtherAllowanceDetails
        {
            get { return _sprOtherAllowanceDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler changeHandler = sprOtherAllowanceDetails_Change;
                MouseEventHandler mouseDownHandler = sprOtherAllowanceDetails_MouseDown;
                AdvanceEventHandler advanceHandler = sprOtherAllowanceDetails_Advance;
                if (_sprOtherAllowanceDetails != null)
                {
                    // Change is raised by the Spread for cell edits. Together with MouseDown and
                    // Advance, it makes this the only grid in this part whose cell edits reach a
                    // handler.
                    _sprOtherAllowanceDetails.Change -= changeHandler;
                    ((Control)_sprOtherAllowanceDetails).MouseDown -= mouseDownHandler;
                    _sprOtherAllowanceDetails.Advance -= advanceHandler;
                }
                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change += changeHandler;
                    ((Control)_sprOtherAllowanceDetails).MouseDown += mouseDownHandler;
                    _sprOtherAllowanceDetails.Advance += advanceHandler;
                }
            }
        }

        internal virtual SheetView sprOtherAllowanceDetails_Sheet1
        {
            get { return _sprOtherAllowanceDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOtherAllowanceDetails_Sheet1 = value; }
        }

        internal virtual TextBox txtTotalSTCGDTAA
        {
            get { return _txtTotalSTCGDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalSTCGDTAA = value; }
        }

        internal virtual Label Label314
        {
            get { return _Label314; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label314 = value; }
        }

        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get { return _txtSTCGSpecialRateIndiaDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only the special-rate STCG box has its own TextChanged handler. The
                // not-chargeable box beside it is wired to nothing.
                EventHandler textChangedHandler = txtSTCGSpecialRateIndiaDTAA_TextChanged;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= textChangedHandler;
                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += textChangedHandler;
            }
        }

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get { return _txtSTCGNotChargeableToTaxDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSTCGNotChargeableToTaxDTAA = value; }
        }
    }
}
