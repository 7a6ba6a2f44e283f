#pragma warning disable 
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using System;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Plain pass-through property: reading returns the stored label and assigning replaces it
        /// with no event wiring. Assigning null clears it, and later reads then return null.
        /// </summary>
        internal virtual Label Label286
        {
            get
            {
                return _Label286;
            }

            // Synchronized on an instance setter locks the form object for the length of the
            // assignment. The getter takes no lock, so a read on another thread can overlap an
            // assignment.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        internal virtual Label Label30
        {
            get
            {
                return _Label30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        internal virtual Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        internal virtual Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        internal virtual Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        /// <summary>
        /// Label whose Click runs lblDITLogin_Click. The setter keeps one subscription on whichever
        /// label is current and none on any label it held before.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call. Delegates to the same method on the same
                // target compare equal, so the -= below still removes the one attached by an
                // earlier assignment.
                var value1 = new EventHandler(lblDITLogin_Click);
                // The old label is captured before the field is overwritten. After the swap there
                // would be no reference left to unsubscribe from, and the old label would keep
                // calling the handler.
                var label = _lblDITLogin;
                if (label != null)
                {
                    // Detaching first makes assigning the same label twice harmless. With one
                    // subscription, -= takes the count from 1 to 0 and += brings it back to 1, so
                    // a click still runs the handler once, not twice.
                    label.Click -= value1;
                }

                // Assigning null effectively ends here: the old label is unhooked and the null
                // check below skips attaching.
                _lblDITLogin = value;
                label = _lblDITLogin;
                if (label != null)
                {
                    // Attaches to the value read back from the field, which is the label just
                    // stored.
                    label.Click += value1;
                }
            }
        }

        /// <summary>
        /// Edits in this box run txtPGFromBusiness_TextChanged, a method not named after this box.
        /// Changing that method's logic therefore also changes what happens on edits here.
        /// </summary>
        internal virtual TextBox txtBP115BBF
        {
            get
            {
                return _txtBP115BBF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same capture, detach, swap and attach order as lblDITLogin, applied to
                // TextChanged.
                var value1 = new EventHandler(txtPGFromBusiness_TextChanged);
                var textBox = _txtBP115BBF;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtBP115BBF = value;
                textBox = _txtBP115BBF;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label177
        {
            get
            {
                return _Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }

        internal virtual Label Label295
        {
            get
            {
                return _Label295;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label295 = value;
            }
        }

        internal virtual Label Label293
        {
            get
            {
                return _Label293;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label293 = value;
            }
        }

        /// <summary>
        /// Edits to the surcharge total run txtTaxPybleOnRebate_TextChanged, not a handler named
        /// after this box.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtTaxPybleOnRebate_TextChanged);
                var textBox = _txtTotSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtTotSurcharge = value;
                textBox = _txtTotSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Wired to its own txtSurcharge25per_TextChanged. TextChanged fires on any change to Text,
        /// whether typed or set by code, so a handler that writes back into a box it listens to
        /// would run again.
        /// </summary>
        internal virtual TextBox txtSurcharge25per
        {
            get
            {
                return _txtSurcharge25per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtSurcharge25per_TextChanged);
                var textBox = _txtSurcharge25per;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtSurcharge25per = value;
                textBox = _txtSurcharge25per;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Stored with no handler, so editing this box runs no form method through this property.
        /// </summary>
        internal virtual TextBox txtScheduleAL
        {
            get
            {
                return _txtScheduleAL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtScheduleAL = value;
            }
        }

        internal virtual Label Label298
        {
            get
            {
                return _Label298;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }

        /// <summary>
        /// Spread that carries two subscriptions, MouseDown and Advance, moved together. If spread
        /// A is replaced by spread B, A loses both handlers and B gains both. A can still be
        /// displayed, but its clicks and cell advances no longer reach the form.
        /// </summary>
        internal virtual FpSpread sprImmovableAsset
        {
            get
            {
                return _sprImmovableAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are built before any change, so the same pair is used for removal
                // from the old spread and addition to the new one.
                var value1 = new MouseEventHandler(sprImmovableAsset_MouseDown);
                var value2 = new AdvanceEventHandler(sprImmovableAsset_Advance);
                var fpSpread = _sprImmovableAsset;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value1;
                    fpSpread.Advance -= value2;
                }

                _sprImmovableAsset = value;
                fpSpread = _sprImmovableAsset;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value1;
                    fpSpread.Advance += value2;
                }
            }
        }

        /// <summary>
        /// Sheet stored on its own. This setter neither reads nor changes sprImmovableAsset, so
        /// replacing the spread leaves this property holding whatever sheet it held before.
        /// </summary>
        internal virtual SheetView sprImmovableAsset_Sheet1
        {
            get
            {
                return _sprImmovableAsset_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprImmovableAsset_Sheet1 = value;
            }
        }

        internal virtual Label Label299
        {
            get
            {
                return _Label299;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label299 = value;
            }
        }

        /// <summary>
        /// Spread with four subscriptions: Advance, MouseDown, Enter and Leave. That is more than
        /// any other control in this file.
        /// </summary>
        internal virtual FpSpread sprAOPDetails
        {
            get
            {
                return _sprAOPDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Enter and Leave use the plain EventHandler type, while Advance and MouseDown use
                // their own delegate types. All four are still matched by method and target when
                // removed.
                var value1 = new AdvanceEventHandler(sprAOPDetails_Advance);
                var value2 = new MouseEventHandler(sprAOPDetails_MouseDown);
                var value3 = new EventHandler(sprAOPDetails_Enter);
                var value4 = new EventHandler(sprAOPDetails_Leave);
                var fpSpread = _sprAOPDetails;
                // All four handlers come off the old spread before the field changes. Keeping this
                // order leaves exactly one of each on the current spread and none on the replaced
                // one.
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value1;
                    fpSpread.MouseDown -= value2;
                    fpSpread.Enter -= value3;
                    fpSpread.Leave -= value4;
                }

                _sprAOPDetails = value;
                fpSpread = _sprAOPDetails;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value1;
                    fpSpread.MouseDown += value2;
                    fpSpread.Enter += value3;
                    fpSpread.Leave += value4;
                }
            }
        }

        internal virtual SheetView sprAOPDetails_Sheet1
        {
            get
            {
                return _sprAOPDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAOPDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Unlike the other spreads here, this one is stored with no handlers, so its clicks and
        /// cell advances run no form method through this property.
        /// </summary>
        internal virtual FpSpread sprSchAlMobable
        {
            get
            {
                return _sprSchAlMobable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAlMobable = value;
            }
        }

        internal virtual SheetView sprSchAlMobable_Sheet1
        {
            get
            {
                return _sprSchAlMobable_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAlMobable_Sheet1 = value;
            }
        }

        internal virtual TextBox txtAuditFirmRegNo
        {
            get
            {
                return _txtAuditFirmRegNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditFirmRegNo = value;
            }
        }

        internal virtual Label Label301
        {
            get
            {
                return _Label301;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label301 = value;
            }
        }

        /// <summary>
        /// Same MouseDown and Advance wiring as sprImmovableAsset, but routed to this spread's own
        /// handlers.
        /// </summary>
        internal virtual FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new MouseEventHandler(sprBankForeign_MouseDown);
                var value2 = new AdvanceEventHandler(sprBankForeign_Advance);
                var fpSpread = _sprBankForeign;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value1;
                    fpSpread.Advance -= value2;
                }

                _sprBankForeign = value;
                fpSpread = _sprBankForeign;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value1;
                    fpSpread.Advance += value2;
                }
            }
        }

        /// <summary>
        /// Plain sheet property with no link to sprBankForeign in the setter.
        /// </summary>
        internal virtual SheetView sprBankForeign_Sheet1
        {
            get
            {
                return _sprBankForeign_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        internal virtual Label Label256
        {
            get
            {
                return _Label256;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        /// <summary>
        /// Neither the masked box nor the check box below subscribes to events, so toggling the
        /// check box or typing in the mask runs nothing through these properties.
        /// </summary>
        internal virtual MaskedTextBox msk92E
        {
            get
            {
                return _msk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _msk92E = value;
            }
        }

        internal virtual CheckBox chk92E
        {
            get
            {
                return _chk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk92E = value;
            }
        }

        /// <summary>
        /// Clicking the picture runs picFin_Click. Assigning another picture box moves that single
        /// subscription to it.
        /// </summary>
        internal virtual PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(picFin_Click);
                var pictureBox = _picFin;
                if (pictureBox != null)
                {
                    pictureBox.Click -= value1;
                }

                _picFin = value;
                pictureBox = _picFin;
                if (pictureBox != null)
                {
                    pictureBox.Click += value1;
                }
            }
        }

        /// <summary>
        /// Edits here run txtInt234A_TextChanged, not a method named after this box, so both boxes
        /// go through that one method when they change.
        /// </summary>
        internal virtual TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtInt234A_TextChanged);
                var textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtInt234F = value;
                textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label305
        {
            get
            {
                return _Label305;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label305 = value;
            }
        }

        internal virtual Label Label110
        {
            get
            {
                return _Label110;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        /// <summary>
        /// txtOSDed59 and txtOSDed58 both feed txtOtherGrossIncome_TextChanged, so an edit to
        /// either box runs that one method, while each box holds its own subscription.
        /// </summary>
        internal virtual TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtOtherGrossIncome_TextChanged);
                var textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtOSDed59 = value;
                textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        internal virtual TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This delegate equals the one built for txtOSDed59, but -= acts only on the old
                // txtOSDed58 box's own event. Replacing this box leaves txtOSDed59's subscription
                // untouched.
                var value1 = new EventHandler(txtOtherGrossIncome_TextChanged);
                var textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtOSDed58 = value;
                textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label307
        {
            get
            {
                return _Label307;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label307 = value;
            }
        }

        internal virtual Label Label308
        {
            get
            {
                return _Label308;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label308 = value;
            }
        }

        /// <summary>
        /// The two race-horse boxes likewise share txtReceiptRaceHorse_TextChanged, so the handler
        /// cannot tell from the wiring alone which box changed.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtReceiptRaceHorse_TextChanged);
                var textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtOSDed59RaceHor = value;
                textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Same shared handler as txtOSDed59RaceHor. Replacing this box moves only its own
        /// subscription.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtReceiptRaceHorse_TextChanged);
                var textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtOSDed58RaceHor = value;
                textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label309
        {
            get
            {
                return _Label309;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label309 = value;
            }
        }

        internal virtual Label Label310
        {
            get
            {
                return _Label310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label310 = value;
            }
        }

        internal virtual Label Label311
        {
            get
            {
                return _Label311;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label311 = value;
            }
        }

        /// <summary>
        /// Plain text box for the negative total, stored with no handler.
        /// </summary>
        internal virtual TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        /// <summary>
        /// Click runs btnBussMaster_Click. Detaching before attaching keeps one handler per button,
        /// so a replaced button no longer runs it.
        /// </summary>
        internal virtual Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(btnBussMaster_Click);
                var button = _btnBussMaster;
                if (button != null)
                {
                    button.Click -= value1;
                }

                _btnBussMaster = value;
                button = _btnBussMaster;
                if (button != null)
                {
                    button.Click += value1;
                }
            }
        }

        /// <summary>
        /// The short-term rate box has no handler, while the long-term rate box below has one.
        /// </summary>
        internal virtual TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGDTAARate = value;
            }
        }

        internal virtual Label Label312
        {
            get
            {
                return _Label312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label312 = value;
            }
        }

        internal virtual Label Label313
        {
            get
            {
                return _Label313;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label313 = value;
            }
        }

        /// <summary>
        /// Edits to this rate run txtLTCG15Per_TextChanged, a method not named after this box.
        /// </summary>
        internal virtual TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtLTCG15Per_TextChanged);
                var textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtLTCGDTAARate = value;
                textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Spread with Change, MouseDown and Advance handlers. It is the only control in this file
        /// subscribed to Change, so cell edits here reach the form while edits in the other spreads
        /// do not.
        /// </summary>
        internal virtual FpSpread sprOtherAllowanceDetails
        {
            get
            {
                return _sprOtherAllowanceDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ChangeEventHandler and AdvanceEventHandler are FarPoint spread delegate types,
                // built here the same way as the WinForms MouseEventHandler.
                var value1 = new ChangeEventHandler(sprOtherAllowanceDetails_Change);
                var value2 = new MouseEventHandler(sprOtherAllowanceDetails_MouseDown);
                var value3 = new AdvanceEventHandler(sprOtherAllowanceDetails_Advance);
                var fpSpread = _sprOtherAllowanceDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value1;
                    fpSpread.MouseDown -= value2;
                    // All three handlers are removed together, so a replaced spread keeps none of
                    // them.
                    fpSpread.Advance -= value3;
                }

                _sprOtherAllowanceDetails = value;
                fpSpread = _sprOtherAllowanceDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change += value1;
                    fpSpread.MouseDown += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        /// <summary>
        /// Sheet stored on its own and not updated when sprOtherAllowanceDetails is replaced.
        /// </summary>
        internal virtual SheetView sprOtherAllowanceDetails_Sheet1
        {
            get
            {
                return _sprOtherAllowanceDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherAllowanceDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain total box with no handler.
        /// </summary>
        internal virtual TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        internal virtual Label Label314
        {
            get
            {
                return _Label314;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label314 = value;
            }
        }

        /// <summary>
        /// This box's TextChanged goes to txtSTCGSpecialRateIndiaDTAA_TextChanged, the handler
        /// named after it.
        /// </summary>
        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new EventHandler(txtSTCGSpecialRateIndiaDTAA_TextChanged);
                var textBox = _txtSTCGSpecialRateIndiaDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }

                _txtSTCGSpecialRateIndiaDTAA = value;
                textBox = _txtSTCGSpecialRateIndiaDTAA;
                if (textBox != null)
                {
                    // Attached only when the stored value is not null, so assigning null leaves no
                    // subscription on either the old box or the field.
                    textBox.TextChanged += value1;
                }
            }
        }

    }
}
