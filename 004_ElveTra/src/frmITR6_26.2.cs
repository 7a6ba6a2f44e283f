/*
 * Each property here wraps one Windows Forms or FarPoint Spread control on frmITR6_26 and stores
 * it in a matching underscore-prefixed backing field. Every getter returns that field without
 * locking, and every setter locks the form instance while it swaps the reference. Setters for
 * controls whose events the form handles (the bank-foreign, ownership, DPM, DOA, DCG, DEP and
 * STCG4 spreads, the picFin picture box and the four txtInt234 boxes) also move handlers: they
 * detach them from the old control, store the new control, then attach them to it. The plain
 * setters only store the reference.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{    
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// The getter reads the backing field directly. Reference reads and writes are atomic in
        /// .NET, so a caller racing with the setter sees either the old control or the new one,
        /// never a torn value.
        /// </summary>
        internal virtual TextBox txtTotalSur
        {
            get
            {
                return _txtTotalSur;
            }

            // Synchronized on an instance member takes a lock on the form object itself. All these
            // setters therefore serialize against each other and against any other code that locks
            // this form, though the getters do not wait on that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSur = value;
            }
        }

        /// <summary>
        /// No handler is attached in this setter. Assigning a different MaskedTextBox only changes
        /// which object the property returns; no subscriptions move to the new instance.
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

        /// <summary>
        /// Like msk92E, this setter wires nothing, so a replacement check box raises its events to
        /// no handler from this property.
        /// </summary>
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

        internal virtual Label Label381
        {
            get
            {
                return _Label381;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        /// <summary>
        /// Only MouseDown is routed here, to sprBankForeign_MouseDown; other spread events on this
        /// control are not subscribed through this setter.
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
                // A new delegate is built on each call. Removing it from the old spread still
                // works because delegates compare equal when they have the same target and method.
                MouseEventHandler value2 = sprBankForeign_MouseDown;
                FpSpread fpSpread = _sprBankForeign;
                // On the first assignment the backing field is still null, so there is nothing to
                // detach and this branch is skipped.
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value2;
                }

                // The old spread must be detached before this assignment overwrites the only
                // reference to it. Otherwise it would keep raising MouseDown into this form.
                _sprBankForeign = value;
                fpSpread = _sprBankForeign;
                // Assigning null leaves the field null and attaches nothing, so setting the
                // property to null detaches the handler. Assigning the same spread twice removes
                // one subscription and adds one, leaving exactly one.
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value2;
                }
            }
        }

        /// <summary>
        /// The sheet view gets no event wiring here; only the owning spread's events pass through a
        /// rewiring setter.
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

        internal virtual TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        internal virtual Label Label382
        {
            get
            {
                return _Label382;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        /// <summary>
        /// Replacing the picture box moves the single Click subscription to the new instance.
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
                // The handler is picFin_Click, the form method that receives clicks on whichever
                // PictureBox the field currently holds.
                EventHandler value2 = picFin_Click;
                PictureBox pictureBox = _picFin;
                if (pictureBox != null)
                {
                    // Without this removal the discarded picture box would still invoke
                    // picFin_Click when clicked.
                    pictureBox.Click -= value2;
                }

                _picFin = value;
                pictureBox = _picFin;
                if (pictureBox != null)
                {
                    pictureBox.Click += value2;
                }
            }
        }

        internal virtual Label Label383
        {
            get
            {
                return _Label383;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        /// <summary>
        /// The combo box setter wires no selection events, so changing the instance moves no
        /// handlers.
        /// </summary>
        internal virtual ComboBox cboIAS
        {
            get
            {
                return _cboIAS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIAS = value;
            }
        }

        /// <summary>
        /// Both country-code boxes, this one and txtCountryCodeMobileNo1, are plain references with
        /// no TextChanged wiring.
        /// </summary>
        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get
            {
                return _txtCountryCodeMobileNo2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get
            {
                return _txtCountryCodeMobileNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        /// <summary>
        /// This setter handles five events (Advance, ComboCloseUp, MouseDown, Leave and Enter),
        /// more than any other property here.
        /// </summary>
        internal virtual FpSpread sprOwnership
        {
            get
            {
                return _sprOwnership;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All five delegates are built before the field is touched, so the same set is
                // used both to detach from the old spread and to attach to the new one.
                AdvanceEventHandler value2 = sprOwnership_Advance;
                EditorNotifyEventHandler value3 = sprOwnership_ComboCloseUp;
                MouseEventHandler value4 = sprOwnership_MouseDown;
                EventHandler value5 = sprOwnership_Leave;
                EventHandler value6 = sprOwnership_Enter;
                FpSpread fpSpread = _sprOwnership;
                // Each of the five events is removed separately. Leaving one out would let the
                // replaced spread keep calling that handler while the new one calls it too.
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.ComboCloseUp -= value3;
                    fpSpread.MouseDown -= value4;
                    fpSpread.Leave -= value5;
                    fpSpread.Enter -= value6;
                }

                // The field is stored only after the old subscriptions are gone. This keeps the
                // order detach, store, attach, so at most one spread is wired at a time.
                _sprOwnership = value;
                fpSpread = _sprOwnership;
                // The same null guard as for the old spread applies. A null value ends with no
                // subscriptions, which detaches all five handlers.
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.ComboCloseUp += value3;
                    fpSpread.MouseDown += value4;
                    fpSpread.Leave += value5;
                    fpSpread.Enter += value6;
                }
            }
        }

        /// <summary>
        /// The ownership sheet is a plain reference; sheet-level changes are not observed through
        /// this property.
        /// </summary>
        internal virtual SheetView sprOwnership_Sheet1
        {
            get
            {
                return _sprOwnership_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOwnership_Sheet1 = value;
            }
        }

        internal virtual Label Label384
        {
            get
            {
                return _Label384;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual Label Label418
        {
            get
            {
                return _Label418;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        /// <summary>
        /// txtInt234F is wired to txtInt234A_TextChanged, the same handler used by txtInt234C,
        /// txtInt234B and txtInt234A.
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
                // Because four boxes share one handler, editing any of them runs
                // txtInt234A_TextChanged. For example, typing in txtInt234F calls that method with
                // sender set to txtInt234F, not txtInt234A.
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234F;
                if (textBox != null)
                {
                    // Removal targets the shared handler on this box only; the other three boxes
                    // keep their subscriptions.
                    textBox.TextChanged -= value2;
                }

                _txtInt234F = value;
                textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// This is the same shared-handler wiring as txtInt234F. Replacing txtInt234C moves only
        /// this box's subscription.
        /// </summary>
        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate names txtInt234A_TextChanged, so changes in txtInt234C land in that
                // method too.
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234C = value;
                textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtInt234B joins the same TextChanged group; its setter follows the detach, store,
        /// attach order used by its siblings.
        /// </summary>
        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234B = value;
                textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtInt234A is the box whose name the shared handler carries, but its setter wires it
        /// exactly like the other three.
        /// </summary>
        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the same handler reference as the other three setters, so all four boxes
                // feed one method.
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234A = value;
                textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label424
        {
            get
            {
                return _Label424;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual Label Label425
        {
            get
            {
                return _Label425;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        internal virtual Label Label691
        {
            get
            {
                return _Label691;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label691 = value;
            }
        }

        /// <summary>
        /// sprDPM routes only its Change event, to sprDPM_Change. This single-event pattern repeats
        /// for sprDOA, sprDCG and sprDEP.
        /// </summary>
        internal virtual FpSpread sprDPM
        {
            get
            {
                return _sprDPM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The Change delegate is built once and reused for both removal and addition,
                // keeping the pair symmetric.
                ChangeEventHandler value2 = sprDPM_Change;
                FpSpread fpSpread = _sprDPM;
                if (fpSpread != null)
                {
                    // The old sprDPM stops reporting cell changes here, before the field is
                    // overwritten.
                    fpSpread.Change -= value2;
                }

                _sprDPM = value;
                fpSpread = _sprDPM;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDPM_Sheet1
        {
            get
            {
                return _sprDPM_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDPM_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprDOA has its own Change handler, sprDOA_Change, separate from the sprDPM handler.
        /// </summary>
        internal virtual FpSpread sprDOA
        {
            get
            {
                return _sprDOA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because each spread has its own method, a change in sprDOA never reaches
                // sprDPM_Change.
                ChangeEventHandler value2 = sprDOA_Change;
                FpSpread fpSpread = _sprDOA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                }

                _sprDOA = value;
                fpSpread = _sprDOA;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDOA_Sheet1
        {
            get
            {
                return _sprDOA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDOA_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprDCG uses the same Change-only wiring, routed to sprDCG_Change.
        /// </summary>
        internal virtual FpSpread sprDCG
        {
            get
            {
                return _sprDCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDCG_Change;
                FpSpread fpSpread = _sprDCG;
                if (fpSpread != null)
                {
                    // The replaced sprDCG is unhooked here, so only the current instance triggers
                    // sprDCG_Change.
                    fpSpread.Change -= value2;
                }

                _sprDCG = value;
                fpSpread = _sprDCG;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDCG_Sheet1
        {
            get
            {
                return _sprDCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDCG_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprDEP is the last of the four Change-only spreads and feeds sprDEP_Change.
        /// </summary>
        internal virtual FpSpread sprDEP
        {
            get
            {
                return _sprDEP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDEP_Change;
                FpSpread fpSpread = _sprDEP;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                }

                _sprDEP = value;
                fpSpread = _sprDEP;
                if (fpSpread != null)
                {
                    // Attach happens only for a non-null spread; a null assignment leaves
                    // sprDEP_Change with no source.
                    fpSpread.Change += value2;
                }
            }
        }

        internal virtual SheetView sprDEP_Sheet1
        {
            get
            {
                return _sprDEP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDEP_Sheet1 = value;
            }
        }

        /// <summary>
        /// txtTotalSTCGDTAA has no TextChanged wiring, unlike the txtInt234 boxes.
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

        internal virtual Label Label101
        {
            get
            {
                return _Label101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        /// <summary>
        /// Neither this box nor txtSTCGNotChargeableToTaxDTAA attaches handlers, so swapping them
        /// moves no subscriptions.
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
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        internal virtual Label Label272
        {
            get
            {
                return _Label272;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label272 = value;
            }
        }

        internal virtual Label Label273
        {
            get
            {
                return _Label273;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label273 = value;
            }
        }

        /// <summary>
        /// The panel setter only stores the reference; the controls placed on the panel are held by
        /// their own properties.
        /// </summary>
        internal virtual Panel Panel5
        {
            get
            {
                return _Panel5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel5 = value;
            }
        }

        /// <summary>
        /// No Click handler is attached in this setter, so a Button2 set through here gets no click
        /// wiring from this property.
        /// </summary>
        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button2 = value;
            }
        }

        /// <summary>
        /// FpSpread6 is stored with no event wiring, unlike the named spreads that route Change or
        /// MouseDown.
        /// </summary>
        internal virtual FpSpread FpSpread6
        {
            get
            {
                return _FpSpread6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread6 = value;
            }
        }

        internal virtual SheetView SheetView7
        {
            get
            {
                return _SheetView7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView7 = value;
            }
        }

        internal virtual Panel Panel22
        {
            get
            {
                return _Panel22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel22 = value;
            }
        }

        /// <summary>
        /// Button3, like Button2, is a plain reference with no Click subscription made by this
        /// setter.
        /// </summary>
        internal virtual Button Button3
        {
            get
            {
                return _Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button3 = value;
            }
        }

        /// <summary>
        /// FpSpread7 has no event wiring of its own here.
        /// </summary>
        internal virtual FpSpread FpSpread7
        {
            get
            {
                return _FpSpread7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread7 = value;
            }
        }

        internal virtual SheetView SheetView8
        {
            get
            {
                return _SheetView8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView8 = value;
            }
        }

        /// <summary>
        /// This sheet property has no spread property beside it here that rewires events, so
        /// nothing is hooked through it.
        /// </summary>
        internal virtual SheetView sprSTCG3_Sheet1
        {
            get
            {
                return _sprSTCG3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG3_Sheet1 = value;
            }
        }

        internal virtual TextBox TextBox48
        {
            get
            {
                return _TextBox48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox48 = value;
            }
        }

        internal virtual Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        /// <summary>
        /// The fully qualified FarPoint.Win.Spread.FpSpread is the same type as the plain FpSpread
        /// used elsewhere, because that namespace is imported at the top.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread9
        {
            get
            {
                return _FpSpread9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread9 = value;
            }
        }

        /// <summary>
        /// SheetView9 is declared with the full namespace but is the same SheetView type as the
        /// other sheet properties.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView SheetView9
        {
            get
            {
                return _SheetView9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView9 = value;
            }
        }

        /// <summary>
        /// sprSTCG4 routes four events (Advance, Change, ComboCloseUp and MouseDown), each to its
        /// own sprSTCG4 handler.
        /// </summary>
        internal virtual FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Building the four delegates first guarantees that the remove calls and the add
                // calls use identical handler sets.
                AdvanceEventHandler value2 = sprSTCG4_Advance;
                ChangeEventHandler value3 = sprSTCG4_Change;
                EditorNotifyEventHandler value4 = sprSTCG4_ComboCloseUp;
                MouseEventHandler value5 = sprSTCG4_MouseDown;
                FpSpread fpSpread = _sprSTCG4;
                if (fpSpread != null)
                {
                    // All four handlers leave the old spread before it is dropped, so the
                    // discarded sprSTCG4 stops advancing, reporting changes and closing combos
                    // into this form.
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.ComboCloseUp -= value4;
                    fpSpread.MouseDown -= value5;
                }

                // Storing the new spread between the remove and add blocks keeps at most one
                // sprSTCG4 instance subscribed.
                _sprSTCG4 = value;
                fpSpread = _sprSTCG4;
                if (fpSpread != null)
                {
                    // Subscriptions are added in the same order they were removed. Assigning the
                    // same spread again nets out to one subscription per event.
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.ComboCloseUp += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// The pnlstcg4 panel is held by plain reference; its setter attaches nothing.
        /// </summary>
        internal virtual Panel pnlstcg4
        {
            get
            {
                return _pnlstcg4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlstcg4 = value;
            }
        }

        /// <summary>
        /// txtTotalDTA is a plain text box with no change handler wired by its setter.
        /// </summary>
        internal virtual TextBox txtTotalDTA
        {
            get
            {
                return _txtTotalDTA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDTA = value;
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

        /// <summary>
        /// Both DTAA STCG total boxes, this one and txtTotalAmtNotTaxUsDTAAStcg, are plain
        /// references.
        /// </summary>
        internal virtual TextBox txtTotalAmtTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAAStcg = value;
            }
        }

        internal virtual TextBox txtTotalAmtNotTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAAStcg = value;
            }
        }

        internal virtual Label Label385
        {
            get
            {
                return _Label385;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual Label Label386
        {
            get
            {
                return _Label386;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        /// <summary>
        /// This is the sheet paired by name with sprSTCG4. It is declared with the full namespace
        /// and carries no wiring; the spread's setter handles all the events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }
    }
}
