/*
 * Holds the backing fields and wrapper properties for a set of text boxes and labels on the
 * frmITR7_25 form. Each wrapper keeps a text box's TextChanged subscription on whichever control
 * the property currently holds. A setter that carries a handler first detaches it from the old
 * control, then stores the new control, then attaches the handler to it, so replacing or clearing
 * a control leaves no subscription on the old one. Several boxes share one handler, so an edit in
 * any box of a group runs the same method. Label properties and a few text boxes only store and
 * return their field.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Remoting.Channels;
using System.Windows.Forms;
using System.Xml.XPath;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Resources;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread.CellType;
using my = ElveTra.My.MyProject;
using ElveTra.My;
using Microsoft.Office.Interop.Word;
using System.Security.Cryptography;


namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// AccessedThroughProperty links this field to the txtTILTCG20Per property. The field is
        /// read and written only inside that property's getter and setter, which is where the event
        /// wiring is done, so assign the property rather than the field to keep subscriptions
        /// correct.
        /// </summary>
        [AccessedThroughProperty("txtTILTCG20Per")]
        private TextBox _txtTILTCG20Per;
        /// <summary>
        /// Label fields like this one carry no event wiring; their properties only store and return
        /// the control reference.
        /// </summary>
        [AccessedThroughProperty("Label784")]
        private Label _Label784;
        [AccessedThroughProperty("txtTILTCG10Per")]
        private TextBox _txtTILTCG10Per;
        [AccessedThroughProperty("Label783")]
        private Label _Label783;
        [AccessedThroughProperty("Label810")]
        private Label _Label810;
        /// <summary>
        /// Backs txtT2LTCGDTAA, the first of three boxes whose TextChanged events all go to
        /// txtT2LTCGDTAA_TextChanged.
        /// </summary>
        [AccessedThroughProperty("txtT2LTCGDTAA")]
        private TextBox _txtT2LTCGDTAA;
        [AccessedThroughProperty("Label382")]
        private Label _Label382;
        [AccessedThroughProperty("txtT2LTCG20Per")]
        private TextBox _txtT2LTCG20Per;
        [AccessedThroughProperty("Label788")]
        private Label _Label788;
        [AccessedThroughProperty("txtT2LTCG10Per")]
        private TextBox _txtT2LTCG10Per;
        [AccessedThroughProperty("Label789")]
        private Label _Label789;
        /// <summary>
        /// Backs one of four short-term boxes (DTAA, App, 30Per, 15Per) whose properties all
        /// subscribe txtT2STCG30Per_TextChanged.
        /// </summary>
        [AccessedThroughProperty("txtT2STCGDTAA")]
        private TextBox _txtT2STCGDTAA;
        [AccessedThroughProperty("txtT2STCGApp")]
        private TextBox _txtT2STCGApp;
        [AccessedThroughProperty("txtT2STCG30Per")]
        private TextBox _txtT2STCG30Per;
        [AccessedThroughProperty("txtT2STCG15Per")]
        private TextBox _txtT2STCG15Per;
        [AccessedThroughProperty("Label790")]
        private Label _Label790;
        [AccessedThroughProperty("Label791")]
        private Label _Label791;
        [AccessedThroughProperty("Label792")]
        private Label _Label792;
        [AccessedThroughProperty("Label793")]
        private Label _Label793;
        [AccessedThroughProperty("Label794")]
        private Label _Label794;
        /// <summary>
        /// Backs txtt2GrossIncome, whose handler is also used by txtt2CurrentYearLoss.
        /// </summary>
        [AccessedThroughProperty("txtt2GrossIncome")]
        private TextBox _txtt2GrossIncome;
        [AccessedThroughProperty("txtt2TotIncNotPart7And11Abv")]
        private TextBox _txtt2TotIncNotPart7And11Abv;
        [AccessedThroughProperty("Label795")]
        private Label _Label795;
        /// <summary>
        /// Backs a text box whose property stores the control without attaching any handler.
        /// </summary>
        [AccessedThroughProperty("txtt2IncChrgbleMaxMarginalRates")]
        private TextBox _txtt2IncChrgbleMaxMarginalRates;
        [AccessedThroughProperty("Label796")]
        private Label _Label796;
        [AccessedThroughProperty("txtt2AggregateIncome")]
        private TextBox _txtt2AggregateIncome;
        [AccessedThroughProperty("txtt2IncChargeableTaxSplRates")]
        private TextBox _txtt2IncChargeableTaxSplRates;
        [AccessedThroughProperty("Label798")]
        private Label _Label798;
        [AccessedThroughProperty("txtt2CurrentYearLoss")]
        private TextBox _txtt2CurrentYearLoss;
        [AccessedThroughProperty("txtt2GrossTotalIncome")]
        private TextBox _txtt2GrossTotalIncome;
        [AccessedThroughProperty("Label800")]
        private Label _Label800;
        [AccessedThroughProperty("txtT2OS")]
        private TextBox _txtT2OS;
        [AccessedThroughProperty("Label801")]
        private Label _Label801;
        [AccessedThroughProperty("Label802")]
        private Label _Label802;
        [AccessedThroughProperty("Label803")]
        private Label _Label803;
        [AccessedThroughProperty("Label804")]
        private Label _Label804;
        [AccessedThroughProperty("Label805")]
        private Label _Label805;
        [AccessedThroughProperty("Label806")]
        private Label _Label806;
        [AccessedThroughProperty("Label807")]
        private Label _Label807;
        [AccessedThroughProperty("Label808")]
        private Label _Label808;
        /// <summary>
        /// Backs txtT2STCG, which shares txtT2STCG_TextChanged with txtT2LTCG.
        /// </summary>
        [AccessedThroughProperty("txtT2STCG")]
        private TextBox _txtT2STCG;
        [AccessedThroughProperty("txtBt2IncomeFromHP")]
        private TextBox _txtBt2IncomeFromHP;
        [AccessedThroughProperty("txtT2LTCG")]
        private TextBox _txtT2LTCG;
        [AccessedThroughProperty("txtT2CG")]
        private TextBox _txtT2CG;
        [AccessedThroughProperty("txtt2ProfBusGain")]
        private TextBox _txtt2ProfBusGain;
        [AccessedThroughProperty("txtt2VoluntaryContributions")]
        private TextBox _txtt2VoluntaryContributions;
        [AccessedThroughProperty("Label787")]
        private Label _Label787;
        [AccessedThroughProperty("Label786")]
        private Label _Label786;
        [AccessedThroughProperty("Label799")]
        private Label _Label799;
        /// <summary>
        /// The five "Tot" text box fields from here down differ in wiring: only
        /// txtTotAmountNotAppliedCurrAY and txtTotInvestment_11_5_Other get handlers from their
        /// setters.
        /// </summary>
        [AccessedThroughProperty("txtTotBalanceAmount")]
        private TextBox _txtTotBalanceAmount;
        [AccessedThroughProperty("txtTotAmountNotAppliedCurrAY")]
        private TextBox _txtTotAmountNotAppliedCurrAY;
        [AccessedThroughProperty("txtTotAmountAppliedCurrAY")]
        private TextBox _txtTotAmountAppliedCurrAY;
        [AccessedThroughProperty("txtTotAmountToBeApplied")]
        private TextBox _txtTotAmountToBeApplied;
        [AccessedThroughProperty("txtTotAmountAppliedPY")]
        private TextBox _txtTotAmountAppliedPY;
        [AccessedThroughProperty("txtTotInvestment_11_5_Other")]
        private TextBox _txtTotInvestment_11_5_Other;

        /// <summary>
        /// Wraps _txtTILTCG20Per. Its setter subscribes txtTILTCG10Per_TextChanged, the same
        /// handler used by txtTILTCG10Per, so an edit in either box runs that one method.
        /// </summary>
        internal virtual TextBox txtTILTCG20Per
        {
            get
            {
                return _txtTILTCG20Per;
            }

            // Synchronized makes this setter lock on the form instance, so two assignments to the
            // property cannot interleave the detach, store and attach steps below.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A newly created delegate for the same method on the same instance compares equal
                // to the one added earlier, so the -= below does remove the earlier subscription.
                EventHandler eventHandler = txtTILTCG10Per_TextChanged;
                // The null check covers the first assignment, when no control has been stored yet,
                // and any earlier assignment of null.
                if (_txtTILTCG20Per is not null)
                {
                    // Detaching before the field is overwritten is what stops the replaced control
                    // from still calling the handler. For example, if box A is replaced by box B,
                    // later typing in A no longer runs it.
                    _txtTILTCG20Per.TextChanged -= eventHandler;
                }

                // Storing before attaching ties the handler to the control now held in the field;
                // if value is null, the old control is detached and nothing new is attached.
                _txtTILTCG20Per = value;
                if (_txtTILTCG20Per is not null)
                {
                    _txtTILTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Plain store-and-return property; the Synchronized setter only serializes the assignment
        /// and wires no events.
        /// </summary>
        internal virtual Label Label784
        {
            get
            {
                return _Label784;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label784 = value;
            }
        }

        /// <summary>
        /// Wraps the box whose name the handler carries; it uses the same handler as
        /// txtTILTCG20Per, with the same detach-then-attach order.
        /// </summary>
        internal virtual TextBox txtTILTCG10Per
        {
            get
            {
                return _txtTILTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler method as the txtTILTCG20Per setter, so replacing either control
                // keeps the pair wired to one method.
                EventHandler eventHandler = txtTILTCG10Per_TextChanged;
                if (_txtTILTCG10Per is not null)
                {
                    _txtTILTCG10Per.TextChanged -= eventHandler;
                }

                _txtTILTCG10Per = value;
                if (_txtTILTCG10Per is not null)
                {
                    _txtTILTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label property with no event wiring.
        /// </summary>
        internal virtual Label Label783
        {
            get
            {
                return _Label783;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label783 = value;
            }
        }

        internal virtual Label Label810
        {
            get
            {
                return _Label810;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label810 = value;
            }
        }

        /// <summary>
        /// Wraps _txtT2LTCGDTAA. Its handler, txtT2LTCGDTAA_TextChanged, is also subscribed by
        /// txtT2LTCG20Per and txtT2LTCG10Per, so any of the three boxes changing runs the same
        /// method.
        /// </summary>
        internal virtual TextBox txtT2LTCGDTAA
        {
            get
            {
                return _txtT2LTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after this box but shared by the group; renaming or
                // splitting it means changing all three setters.
                EventHandler eventHandler = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCGDTAA is not null)
                {
                    _txtT2LTCGDTAA.TextChanged -= eventHandler;
                }

                _txtT2LTCGDTAA = value;
                if (_txtT2LTCGDTAA is not null)
                {
                    _txtT2LTCGDTAA.TextChanged += eventHandler;
                }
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
        /// Joins the txtT2LTCGDTAA group: its TextChanged goes to txtT2LTCGDTAA_TextChanged, not to
        /// a handler of its own.
        /// </summary>
        internal virtual TextBox txtT2LTCG20Per
        {
            get
            {
                return _txtT2LTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach sequence as the other setters, using the shared LTCG
                // group handler.
                EventHandler eventHandler = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG20Per is not null)
                {
                    _txtT2LTCG20Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG20Per = value;
                if (_txtT2LTCG20Per is not null)
                {
                    _txtT2LTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label788
        {
            get
            {
                return _Label788;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label788 = value;
            }
        }

        /// <summary>
        /// Third member of the txtT2LTCGDTAA group, wired to the same handler.
        /// </summary>
        internal virtual TextBox txtT2LTCG10Per
        {
            get
            {
                return _txtT2LTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Swapping this control at run time moves the group subscription to the new box;
                // the old box stops reaching the shared handler.
                EventHandler eventHandler = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG10Per is not null)
                {
                    _txtT2LTCG10Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG10Per = value;
                if (_txtT2LTCG10Per is not null)
                {
                    _txtT2LTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label789
        {
            get
            {
                return _Label789;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label789 = value;
            }
        }

        /// <summary>
        /// Wraps _txtT2STCGDTAA. Its TextChanged goes to txtT2STCG30Per_TextChanged, the handler
        /// shared by the four short-term boxes txtT2STCGDTAA, txtT2STCGApp, txtT2STCG30Per and
        /// txtT2STCG15Per.
        /// </summary>
        internal virtual TextBox txtT2STCGDTAA
        {
            get
            {
                return _txtT2STCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Shared handler for the short-term group; any change to what it reads affects all
                // four boxes.
                EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGDTAA is not null)
                {
                    _txtT2STCGDTAA.TextChanged -= eventHandler;
                }

                _txtT2STCGDTAA = value;
                if (_txtT2STCGDTAA is not null)
                {
                    _txtT2STCGDTAA.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtT2STCGApp; wired to the same short-term group handler as txtT2STCGDTAA.
        /// </summary>
        internal virtual TextBox txtT2STCGApp
        {
            get
            {
                return _txtT2STCGApp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaches from the old control first, so replacing txtT2STCGApp does not leave
                // the old box calling the group handler.
                EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGApp is not null)
                {
                    _txtT2STCGApp.TextChanged -= eventHandler;
                }

                _txtT2STCGApp = value;
                if (_txtT2STCGApp is not null)
                {
                    _txtT2STCGApp.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtT2STCG30Per, the box whose name the short-term group handler carries.
        /// </summary>
        internal virtual TextBox txtT2STCG30Per
        {
            get
            {
                return _txtT2STCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                EventHandler eventHandler2 = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG30Per is not null)
                {
                    _txtT2STCG30Per.TextChanged -= eventHandler;
                    _txtT2STCG30Per.TextChanged -= eventHandler2;
                }

                _txtT2STCG30Per = value;
                if (_txtT2STCG30Per is not null)
                {
                    _txtT2STCG30Per.TextChanged += eventHandler;
                    _txtT2STCG30Per.TextChanged += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Wraps _txtT2STCG15Per, the last box wired to txtT2STCG30Per_TextChanged.
        /// </summary>
        internal virtual TextBox txtT2STCG15Per
        {
            get
            {
                return _txtT2STCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as the other short-term boxes, so an edit here runs the same method
                // as an edit in the DTAA, App or 30Per box.
                EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG15Per is not null)
                {
                    _txtT2STCG15Per.TextChanged -= eventHandler;
                }

                _txtT2STCG15Per = value;
                if (_txtT2STCG15Per is not null)
                {
                    _txtT2STCG15Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label property with no event wiring; changing the label instance affects no
        /// subscriptions.
        /// </summary>
        internal virtual Label Label790
        {
            get
            {
                return _Label790;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label790 = value;
            }
        }

        internal virtual Label Label791
        {
            get
            {
                return _Label791;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label791 = value;
            }
        }

        internal virtual Label Label792
        {
            get
            {
                return _Label792;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label792 = value;
            }
        }

        internal virtual Label Label793
        {
            get
            {
                return _Label793;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label793 = value;
            }
        }

        internal virtual Label Label794
        {
            get
            {
                return _Label794;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label794 = value;
            }
        }

        /// <summary>
        /// Wraps _txtt2GrossIncome. txtt2GrossIncome_TextChanged is subscribed both here and by
        /// txtt2CurrentYearLoss, so either box changing runs it.
        /// </summary>
        internal virtual TextBox txtt2GrossIncome
        {
            get
            {
                return _txtt2GrossIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler shared with the current-year-loss box.
                EventHandler eventHandler = txtt2GrossIncome_TextChanged;
                if (_txtt2GrossIncome is not null)
                {
                    _txtt2GrossIncome.TextChanged -= eventHandler;
                }

                _txtt2GrossIncome = value;
                if (_txtt2GrossIncome is not null)
                {
                    _txtt2GrossIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtt2TotIncNotPart7And11Abv. Its handler,
        /// txtt2TotIncNotPart7And11Abv_TextChanged, is also subscribed by
        /// txtt2VoluntaryContributions.
        /// </summary>
        internal virtual TextBox txtt2TotIncNotPart7And11Abv
        {
            get
            {
                return _txtt2TotIncNotPart7And11Abv;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                EventHandler eventHandler2 = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2TotIncNotPart7And11Abv is not null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= eventHandler2;
                }

                _txtt2TotIncNotPart7And11Abv = value;
                if (_txtt2TotIncNotPart7And11Abv is not null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged += eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Label property with no event wiring.
        /// </summary>
        internal virtual Label Label795
        {
            get
            {
                return _Label795;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label795 = value;
            }
        }

        /// <summary>
        /// Wraps a text box whose setter only stores the control and attaches no TextChanged
        /// handler.
        /// </summary>
        internal virtual TextBox txtt2IncChrgbleMaxMarginalRates
        {
            get
            {
                return _txtt2IncChrgbleMaxMarginalRates;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // With no handler wired here, replacing this control moves no subscriptions.
                _txtt2IncChrgbleMaxMarginalRates = value;
            }
        }

        internal virtual Label Label796
        {
            get
            {
                return _Label796;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label796 = value;
            }
        }

        /// <summary>
        /// Another store-only text box property; no handler is attached by this setter.
        /// </summary>
        internal virtual TextBox txtt2AggregateIncome
        {
            get
            {
                return _txtt2AggregateIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtt2AggregateIncome = value;
            }
        }

        /// <summary>
        /// Wraps _txtt2IncChargeableTaxSplRates. Its TextChanged goes to
        /// txtt2GrossTotalIncome_TextChanged, shared with txtt2GrossTotalIncome, so an edit here
        /// runs that method.
        /// </summary>
        internal virtual TextBox txtt2IncChargeableTaxSplRates
        {
            get
            {
                return _txtt2IncChargeableTaxSplRates;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler named after a different box; this box is the second subscriber to it.
                EventHandler eventHandler = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2IncChargeableTaxSplRates is not null)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged -= eventHandler;
                }

                _txtt2IncChargeableTaxSplRates = value;
                if (_txtt2IncChargeableTaxSplRates is not null)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label798
        {
            get
            {
                return _Label798;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label798 = value;
            }
        }

        /// <summary>
        /// Wraps _txtt2CurrentYearLoss. It uses txtt2GrossIncome_TextChanged rather than a handler
        /// of its own, pairing it with txtt2GrossIncome.
        /// </summary>
        internal virtual TextBox txtt2CurrentYearLoss
        {
            get
            {
                return _txtt2CurrentYearLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as the gross-income box, so an edit in either one runs it.
                EventHandler eventHandler = txtt2GrossIncome_TextChanged;
                if (_txtt2CurrentYearLoss is not null)
                {
                    _txtt2CurrentYearLoss.TextChanged -= eventHandler;
                }

                _txtt2CurrentYearLoss = value;
                if (_txtt2CurrentYearLoss is not null)
                {
                    _txtt2CurrentYearLoss.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtt2GrossTotalIncome, the box whose name the handler shared with
        /// txtt2IncChargeableTaxSplRates carries.
        /// </summary>
        internal virtual TextBox txtt2GrossTotalIncome
        {
            get
            {
                return _txtt2GrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2GrossTotalIncome is not null)
                {
                    _txtt2GrossTotalIncome.TextChanged -= eventHandler;
                }

                _txtt2GrossTotalIncome = value;
                if (_txtt2GrossTotalIncome is not null)
                {
                    _txtt2GrossTotalIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label property with no event wiring.
        /// </summary>
        internal virtual Label Label800
        {
            get
            {
                return _Label800;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label800 = value;
            }
        }

        /// <summary>
        /// Wraps _txtT2OS. Its TextChanged goes to txtBt2IncomeFromHP_TextChanged, the handler also
        /// subscribed by txtBt2IncomeFromHP and txtt2ProfBusGain.
        /// </summary>
        internal virtual TextBox txtT2OS
        {
            get
            {
                return _txtT2OS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One of three subscribers to the house-property-named handler; that handler runs
                // for edits in any of the three boxes.
                EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtT2OS is not null)
                {
                    _txtT2OS.TextChanged -= eventHandler;
                }

                _txtT2OS = value;
                if (_txtT2OS is not null)
                {
                    _txtT2OS.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label properties from here through Label808 only store and return the control.
        /// </summary>
        internal virtual Label Label801
        {
            get
            {
                return _Label801;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label801 = value;
            }
        }

        internal virtual Label Label802
        {
            get
            {
                return _Label802;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label802 = value;
            }
        }

        internal virtual Label Label803
        {
            get
            {
                return _Label803;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label803 = value;
            }
        }

        internal virtual Label Label804
        {
            get
            {
                return _Label804;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label804 = value;
            }
        }

        internal virtual Label Label805
        {
            get
            {
                return _Label805;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label805 = value;
            }
        }

        internal virtual Label Label806
        {
            get
            {
                return _Label806;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label806 = value;
            }
        }

        internal virtual Label Label807
        {
            get
            {
                return _Label807;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label807 = value;
            }
        }

        internal virtual Label Label808
        {
            get
            {
                return _Label808;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label808 = value;
            }
        }

        /// <summary>
        /// Wraps _txtT2STCG. txtT2STCG_TextChanged is subscribed here and by txtT2LTCG, so either
        /// box changing runs it.
        /// </summary>
        internal virtual TextBox txtT2STCG
        {
            get
            {
                return _txtT2STCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Shared with the txtT2LTCG setter.
                EventHandler eventHandler = txtT2STCG_TextChanged;
                if (_txtT2STCG is not null)
                {
                    _txtT2STCG.TextChanged -= eventHandler;
                }

                _txtT2STCG = value;
                if (_txtT2STCG is not null)
                {
                    _txtT2STCG.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtBt2IncomeFromHP, the box whose name the handler shared with txtT2OS and
        /// txtt2ProfBusGain carries.
        /// </summary>
        internal virtual TextBox txtBt2IncomeFromHP
        {
            get
            {
                return _txtBt2IncomeFromHP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as txtT2OS and txtt2ProfBusGain; replacing this control moves only
                // this box's subscription.
                EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtBt2IncomeFromHP is not null)
                {
                    _txtBt2IncomeFromHP.TextChanged -= eventHandler;
                }

                _txtBt2IncomeFromHP = value;
                if (_txtBt2IncomeFromHP is not null)
                {
                    _txtBt2IncomeFromHP.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtT2LTCG. It subscribes txtT2STCG_TextChanged instead of the LTCG group handler
        /// used by the txtT2LTCG20Per, txtT2LTCG10Per and txtT2LTCGDTAA boxes.
        /// </summary>
        internal virtual TextBox txtT2LTCG
        {
            get
            {
                return _txtT2LTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Pairs this box with txtT2STCG under one handler.
                EventHandler eventHandler = txtT2STCG_TextChanged;
                if (_txtT2LTCG is not null)
                {
                    _txtT2LTCG.TextChanged -= eventHandler;
                }

                _txtT2LTCG = value;
                if (_txtT2LTCG is not null)
                {
                    _txtT2LTCG.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtT2CG. Its handler, txtPartB2CGe_TextChanged, is named after none of the
        /// properties here, and this is the only setter that subscribes it.
        /// </summary>
        internal virtual TextBox txtT2CG
        {
            get
            {
                return _txtT2CG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only subscriber to this handler among the properties wired here.
                EventHandler eventHandler = txtPartB2CGe_TextChanged;
                if (_txtT2CG is not null)
                {
                    _txtT2CG.TextChanged -= eventHandler;
                }

                _txtT2CG = value;
                if (_txtT2CG is not null)
                {
                    _txtT2CG.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtt2ProfBusGain; the third box wired to txtBt2IncomeFromHP_TextChanged.
        /// </summary>
        internal virtual TextBox txtt2ProfBusGain
        {
            get
            {
                return _txtt2ProfBusGain;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order, using the handler shared with txtT2OS and
                // txtBt2IncomeFromHP.
                EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtt2ProfBusGain is not null)
                {
                    _txtt2ProfBusGain.TextChanged -= eventHandler;
                }

                _txtt2ProfBusGain = value;
                if (_txtt2ProfBusGain is not null)
                {
                    _txtt2ProfBusGain.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wraps _txtt2VoluntaryContributions. It subscribes
        /// txtt2TotIncNotPart7And11Abv_TextChanged, so an edit here runs the same method as an edit
        /// in that box.
        /// </summary>
        internal virtual TextBox txtt2VoluntaryContributions
        {
            get
            {
                return _txtt2VoluntaryContributions;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler shared with txtt2TotIncNotPart7And11Abv.
                EventHandler eventHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2VoluntaryContributions is not null)
                {
                    _txtt2VoluntaryContributions.TextChanged -= eventHandler;
                }

                _txtt2VoluntaryContributions = value;
                if (_txtt2VoluntaryContributions is not null)
                {
                    _txtt2VoluntaryContributions.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label property with no event wiring.
        /// </summary>
        internal virtual Label Label787
        {
            get
            {
                return _Label787;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label787 = value;
            }
        }

        internal virtual Label Label786
        {
            get
            {
                return _Label786;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label786 = value;
            }
        }

        internal virtual Label Label799
        {
            get
            {
                return _Label799;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label799 = value;
            }
        }

        /// <summary>
        /// Wraps _txtTotBalanceAmount. The setter only stores the control; no handler is attached.
        /// </summary>
        internal virtual TextBox txtTotBalanceAmount
        {
            get
            {
                return _txtTotBalanceAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotBalanceAmount = value;
            }
        }

        /// <summary>
        /// Wraps _txtTotAmountNotAppliedCurrAY, the only box here subscribed to
        /// txtTotAmountNotAppliedCurrAY_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotAmountNotAppliedCurrAY
        {
            get
            {
                return _txtTotAmountNotAppliedCurrAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler used only by this box.
                EventHandler eventHandler = txtTotAmountNotAppliedCurrAY_TextChanged;
                if (_txtTotAmountNotAppliedCurrAY is not null)
                {
                    // Removing the handler from the old control before the swap keeps that handler
                    // attached to just the box now held in the field.
                    _txtTotAmountNotAppliedCurrAY.TextChanged -= eventHandler;
                }

                _txtTotAmountNotAppliedCurrAY = value;
                if (_txtTotAmountNotAppliedCurrAY is not null)
                {
                    _txtTotAmountNotAppliedCurrAY.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only property; unlike txtTotAmountNotAppliedCurrAY, this box gets no TextChanged
        /// handler from its setter.
        /// </summary>
        internal virtual TextBox txtTotAmountAppliedCurrAY
        {
            get
            {
                return _txtTotAmountAppliedCurrAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountAppliedCurrAY = value;
            }
        }

        /// <summary>
        /// Store-only property with no handler wired.
        /// </summary>
        internal virtual TextBox txtTotAmountToBeApplied
        {
            get
            {
                return _txtTotAmountToBeApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountToBeApplied = value;
            }
        }

        /// <summary>
        /// Store-only property with no handler wired.
        /// </summary>
        internal virtual TextBox txtTotAmountAppliedPY
        {
            get
            {
                return _txtTotAmountAppliedPY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountAppliedPY = value;
            }
        }

        /// <summary>
        /// Wraps _txtTotInvestment_11_5_Other, the only box here subscribed to
        /// txtTotInvestment_11_5_Other_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotInvestment_11_5_Other
        {
            get
            {
                return _txtTotInvestment_11_5_Other;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handler used only by this box; the detach, store, attach order below matches
                // every other wired setter.
                EventHandler eventHandler = txtTotInvestment_11_5_Other_TextChanged;
                if (_txtTotInvestment_11_5_Other is not null)
                {
                    _txtTotInvestment_11_5_Other.TextChanged -= eventHandler;
                }

                _txtTotInvestment_11_5_Other = value;
                if (_txtTotInvestment_11_5_Other is not null)
                {
                    _txtTotInvestment_11_5_Other.TextChanged += eventHandler;
                }
            }
        }
    }
}
