/*
 * Holds one part of the frmITR7U_25 form's controls as private fields, each exposed through an
 * internal virtual property. For a text box, the property setter moves a TextChanged subscription
 * from the old control to the new one, so only the box currently stored raises the handler.
 * Several boxes share one handler: for example, five txtPartB34 boxes all feed
 * txtPartB34v_TextChanged, and four T3 short-term boxes feed txtT3STCG30Per_TextChanged. Label
 * properties only store and return their control. Controls have to be assigned through the
 * properties, not the fields, or no handler gets attached.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{

    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Backing field for the txtPartB37iiie property; the attribute records that property as
        /// its accessor. Writing this field directly skips the TextChanged wiring the setter
        /// performs, so the box would change silently.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiie")]
        private TextBox _txtPartB37iiie;

        /// <summary>
        /// First of three long-term boxes whose properties attach txtT3LTCGDTAA_TextChanged; the
        /// others are txtT3LTCG20Per and txtT3LTCG10Per.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCGDTAA")]
        private TextBox _txtT3LTCGDTAA;

        /// <summary>
        /// Label fields like this one back plain properties that wire no events, so assigning them
        /// directly or through the property has the same effect.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label836")]
        private Label _Label836;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG20Per")]
        private TextBox _txtT3LTCG20Per;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label837")]
        private Label _Label837;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG10Per")]
        private TextBox _txtT3LTCG10Per;

        /// <summary>
        /// Together with txtT3STCGApp, txtT3STCG30Per and txtT3STCG15Per, this box's property
        /// attaches txtT3STCG30Per_TextChanged, so a change in any of the four runs that one
        /// handler.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCGDTAA")]
        private TextBox _txtT3STCGDTAA;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCGApp")]
        private TextBox _txtT3STCGApp;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG30Per")]
        private TextBox _txtT3STCG30Per;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG15Per")]
        private TextBox _txtT3STCG15Per;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label838")]
        private Label _Label838;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label839")]
        private Label _Label839;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label840")]
        private Label _Label840;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label841")]
        private Label _Label841;

        /// <summary>
        /// Its property attaches txtPartB312_TextChanged; no other field in this group uses that
        /// handler.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB39")]
        private TextBox _txtPartB39;

        /// <summary>
        /// txtPartB37v, txtPartB38 and txtSumPartB36 all route TextChanged to
        /// txtPartB38_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37v")]
        private TextBox _txtPartB37v;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label842")]
        private Label _Label842;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB38")]
        private TextBox _txtPartB38;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iv")]
        private TextBox _txtPartB37iv;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label843")]
        private Label _Label843;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label844")]
        private Label _Label844;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label845")]
        private Label _Label845;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label846")]
        private Label _Label846;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label847")]
        private Label _Label847;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label848")]
        private Label _Label848;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label849")]
        private Label _Label849;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label850")]
        private Label _Label850;

        /// <summary>
        /// txtPartB37iiia and txtPartB37iiib share txtPartB37iiib_TextChanged, while txtPartB37iiic
        /// is wired to txtCGC2_TextChanged instead.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiia")]
        private TextBox _txtPartB37iiia;

        /// <summary>
        /// txtPartB37i, txtPartB37ii, txtPartB37iv and txtPartB37iiie all share
        /// txtPartB37iv_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37i")]
        private TextBox _txtPartB37i;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiib")]
        private TextBox _txtPartB37iiib;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiic")]
        private TextBox _txtPartB37iiic;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37ii")]
        private TextBox _txtPartB37ii;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label828")]
        private Label _Label828;

        /// <summary>
        /// The five boxes txtPartB34i through txtPartB34v all attach txtPartB34v_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34v")]
        private TextBox _txtPartB34v;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34iv")]
        private TextBox _txtPartB34iv;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSumPartB36")]
        private TextBox _txtSumPartB36;

        /// <summary>
        /// txttotalPartB34vi, txttotalPartB33x and txtPartB35 share txtPartB35_TextChanged, so a
        /// change to either total box also runs that handler.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txttotalPartB34vi")]
        private TextBox _txttotalPartB34vi;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34iii")]
        private TextBox _txtPartB34iii;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB35")]
        private TextBox _txtPartB35;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label829")]
        private Label _Label829;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label830")]
        private Label _Label830;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label831")]
        private Label _Label831;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label832")]
        private Label _Label832;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label833")]
        private Label _Label833;

        /// <summary>
        /// txtPartB33vii, txtPartB33viii and txtPartB33ix share txtPartB33ix_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33vii")]
        private TextBox _txtPartB33vii;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34ii")]
        private TextBox _txtPartB34ii;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34i")]
        private TextBox _txtPartB34i;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txttotalPartB33x")]
        private TextBox _txttotalPartB33x;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33ix")]
        private TextBox _txtPartB33ix;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33viii")]
        private TextBox _txtPartB33viii;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label822")]
        private Label _Label822;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label823")]
        private Label _Label823;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label824")]
        private Label _Label824;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label825")]
        private Label _Label825;

        /// <summary>
        /// Exposes _txtPartB37iiie. The setter rewires TextChanged to txtPartB37iv_TextChanged, the
        /// same handler used by three other txtPartB37 boxes.
        /// </summary>
        internal virtual TextBox txtPartB37iiie
        {
            get
            {
                return _txtPartB37iiie;
            }

            // Synchronized makes the setter lock on this form instance, so two calls cannot
            // interleave the detach, store and attach steps; the getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate for the same method on the same form compares equal to the one
                // added earlier, which is why the -= below can remove a subscription made by a
                // previous set.
                System.EventHandler value2 = new System.EventHandler(txtPartB37iv_TextChanged);
                // Skipped on the first assignment, when nothing is stored yet, and after null has
                // been assigned.
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged -= value2;
                }

                // The store happens between detach and attach, so the handler ends up on the new
                // box; assigning null leaves the property with no subscription at all.
                _txtPartB37iiie = value;
                // Reassigning the same box removes and then re-adds the handler, so it ends with
                // one subscription, not two. For example, set box A and then box B: A loses the
                // handler and B gains it; set B again and B still holds exactly one.
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same detach, store, attach sequence as txtPartB37iiie, here with
        /// txtT3LTCGDTAA_TextChanged.
        /// </summary>
        internal virtual TextBox txtT3LTCGDTAA
        {
            get
            {
                return _txtT3LTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3LTCGDTAA_TextChanged);
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged -= value2;
                }

                _txtT3LTCGDTAA = value;
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label properties have no event to move, so the setter only stores the control; the
        /// synchronized lock still applies.
        /// </summary>
        internal virtual Label Label836
        {
            get
            {
                return _Label836;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label836 = value;
            }
        }

        /// <summary>
        /// Shares txtT3LTCGDTAA_TextChanged with txtT3LTCGDTAA and txtT3LTCG10Per, so text changes
        /// in any of the three reach one handler.
        /// </summary>
        internal virtual TextBox txtT3LTCG20Per
        {
            get
            {
                return _txtT3LTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets txtT3LTCGDTAA_TextChanged, not a method named after this
                // box; each raising box passes itself as the sender argument.
                System.EventHandler value2 = new System.EventHandler(txtT3LTCGDTAA_TextChanged);
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged -= value2;
                }

                _txtT3LTCG20Per = value;
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label837
        {
            get
            {
                return _Label837;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label837 = value;
            }
        }

        /// <summary>
        /// Third box wired to txtT3LTCGDTAA_TextChanged; replacing it leaves the other two
        /// long-term boxes subscribed.
        /// </summary>
        internal virtual TextBox txtT3LTCG10Per
        {
            get
            {
                return _txtT3LTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3LTCGDTAA_TextChanged);
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged -= value2;
                }

                _txtT3LTCG10Per = value;
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Attaches the same handler as txtT3STCGApp, txtT3STCG30Per and txtT3STCG15Per.
        /// </summary>
        internal virtual TextBox txtT3STCGDTAA
        {
            get
            {
                return _txtT3STCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3STCG30Per_TextChanged);
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged -= value2;
                }

                _txtT3STCGDTAA = value;
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second of the four short-term boxes feeding txtT3STCG30Per_TextChanged.
        /// </summary>
        internal virtual TextBox txtT3STCGApp
        {
            get
            {
                return _txtT3STCGApp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3STCG30Per_TextChanged);
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged -= value2;
                }

                _txtT3STCGApp = value;
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The box whose name matches the shared short-term handler; it gets no special treatment
        /// compared with the other three.
        /// </summary>
        internal virtual TextBox txtT3STCG30Per
        {
            get
            {
                return _txtT3STCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3STCG30Per_TextChanged);
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged -= value2;
                }

                _txtT3STCG30Per = value;
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Last of the four short-term boxes wired to txtT3STCG30Per_TextChanged.
        /// </summary>
        internal virtual TextBox txtT3STCG15Per
        {
            get
            {
                return _txtT3STCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtT3STCG30Per_TextChanged);
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged -= value2;
                }

                _txtT3STCG15Per = value;
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Labels 838 to 841 follow the plain store-and-return pattern with no event wiring.
        /// </summary>
        internal virtual Label Label838
        {
            get
            {
                return _Label838;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label838 = value;
            }
        }

        internal virtual Label Label839
        {
            get
            {
                return _Label839;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label839 = value;
            }
        }

        internal virtual Label Label840
        {
            get
            {
                return _Label840;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label840 = value;
            }
        }

        internal virtual Label Label841
        {
            get
            {
                return _Label841;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label841 = value;
            }
        }

        /// <summary>
        /// The only box here wired to txtPartB312_TextChanged, so that handler runs only for
        /// changes to this control.
        /// </summary>
        internal virtual TextBox txtPartB39
        {
            get
            {
                return _txtPartB39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler name does not match this box; the delegate is still rebuilt on each
                // set so the -= can find the earlier one.
                System.EventHandler value2 = new System.EventHandler(txtPartB312_TextChanged);
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged -= value2;
                }

                _txtPartB39 = value;
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Routes TextChanged to txtPartB38_TextChanged, which txtPartB38 and txtSumPartB36 also
        /// use.
        /// </summary>
        internal virtual TextBox txtPartB37v
        {
            get
            {
                return _txtPartB37v;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB38_TextChanged);
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged -= value2;
                }

                _txtPartB37v = value;
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label842
        {
            get
            {
                return _Label842;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label842 = value;
            }
        }

        /// <summary>
        /// Shares txtPartB38_TextChanged with txtPartB37v and txtSumPartB36.
        /// </summary>
        internal virtual TextBox txtPartB38
        {
            get
            {
                return _txtPartB38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB38_TextChanged);
                if (_txtPartB38 != null)
                {
                    _txtPartB38.TextChanged -= value2;
                }

                _txtPartB38 = value;
                if (_txtPartB38 != null)
                {
                    _txtPartB38.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// One of four txtPartB37 boxes on txtPartB37iv_TextChanged; the others are txtPartB37i,
        /// txtPartB37ii and txtPartB37iiie.
        /// </summary>
        internal virtual TextBox txtPartB37iv
        {
            get
            {
                return _txtPartB37iv;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB37iv_TextChanged);
                if (_txtPartB37iv != null)
                {
                    _txtPartB37iv.TextChanged -= value2;
                }

                _txtPartB37iv = value;
                if (_txtPartB37iv != null)
                {
                    _txtPartB37iv.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Labels 843 to 850 only store and return their control.
        /// </summary>
        internal virtual Label Label843
        {
            get
            {
                return _Label843;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label843 = value;
            }
        }

        internal virtual Label Label844
        {
            get
            {
                return _Label844;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label844 = value;
            }
        }

        internal virtual Label Label845
        {
            get
            {
                return _Label845;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label845 = value;
            }
        }

        internal virtual Label Label846
        {
            get
            {
                return _Label846;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label846 = value;
            }
        }

        internal virtual Label Label847
        {
            get
            {
                return _Label847;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label847 = value;
            }
        }

        internal virtual Label Label848
        {
            get
            {
                return _Label848;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label848 = value;
            }
        }

        internal virtual Label Label849
        {
            get
            {
                return _Label849;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label849 = value;
            }
        }

        internal virtual Label Label850
        {
            get
            {
                return _Label850;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label850 = value;
            }
        }

        /// <summary>
        /// Shares txtPartB37iiib_TextChanged with txtPartB37iiib.
        /// </summary>
        internal virtual TextBox txtPartB37iiia
        {
            get
            {
                return _txtPartB37iiia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB37iiib_TextChanged);
                if (_txtPartB37iiia != null)
                {
                    _txtPartB37iiia.TextChanged -= value2;
                }

                _txtPartB37iiia = value;
                if (_txtPartB37iiia != null)
                {
                    _txtPartB37iiia.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wired to txtPartB37iv_TextChanged like txtPartB37ii, txtPartB37iv and txtPartB37iiie.
        /// </summary>
        internal virtual TextBox txtPartB37i
        {
            get
            {
                return _txtPartB37i;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB37iv_TextChanged);
                if (_txtPartB37i != null)
                {
                    _txtPartB37i.TextChanged -= value2;
                }

                _txtPartB37i = value;
                if (_txtPartB37i != null)
                {
                    _txtPartB37i.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second box on txtPartB37iiib_TextChanged, alongside txtPartB37iiia.
        /// </summary>
        internal virtual TextBox txtPartB37iiib
        {
            get
            {
                return _txtPartB37iiib;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB37iiib_TextChanged);
                if (_txtPartB37iiib != null)
                {
                    _txtPartB37iiib.TextChanged -= value2;
                }

                _txtPartB37iiib = value;
                if (_txtPartB37iiib != null)
                {
                    _txtPartB37iiib.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Unlike txtPartB37iiia and txtPartB37iiib, this box attaches txtCGC2_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB37iiic
        {
            get
            {
                return _txtPartB37iiic;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtCGC2_TextChanged is subscribed only to this box within this group of
                // properties.
                System.EventHandler value2 = new System.EventHandler(txtCGC2_TextChanged);
                if (_txtPartB37iiic != null)
                {
                    _txtPartB37iiic.TextChanged -= value2;
                }

                _txtPartB37iiic = value;
                if (_txtPartB37iiic != null)
                {
                    _txtPartB37iiic.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Another of the four boxes routed to txtPartB37iv_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB37ii
        {
            get
            {
                return _txtPartB37ii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB37iv_TextChanged);
                if (_txtPartB37ii != null)
                {
                    _txtPartB37ii.TextChanged -= value2;
                }

                _txtPartB37ii = value;
                if (_txtPartB37ii != null)
                {
                    _txtPartB37ii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label property with no event wiring.
        /// </summary>
        internal virtual Label Label828
        {
            get
            {
                return _Label828;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label828 = value;
            }
        }

        /// <summary>
        /// One of five txtPartB34 boxes on txtPartB34v_TextChanged; replacing one box leaves the
        /// other four subscribed.
        /// </summary>
        internal virtual TextBox txtPartB34v
        {
            get
            {
                return _txtPartB34v;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB34v_TextChanged);
                if (_txtPartB34v != null)
                {
                    _txtPartB34v.TextChanged -= value2;
                }

                _txtPartB34v = value;
                if (_txtPartB34v != null)
                {
                    _txtPartB34v.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Attaches txtPartB34v_TextChanged, like the other txtPartB34 input boxes.
        /// </summary>
        internal virtual TextBox txtPartB34iv
        {
            get
            {
                return _txtPartB34iv;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB34v_TextChanged);
                if (_txtPartB34iv != null)
                {
                    _txtPartB34iv.TextChanged -= value2;
                }

                _txtPartB34iv = value;
                if (_txtPartB34iv != null)
                {
                    _txtPartB34iv.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Joins txtPartB37v and txtPartB38 on txtPartB38_TextChanged.
        /// </summary>
        internal virtual TextBox txtSumPartB36
        {
            get
            {
                return _txtSumPartB36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB38_TextChanged);
                if (_txtSumPartB36 != null)
                {
                    _txtSumPartB36.TextChanged -= value2;
                }

                _txtSumPartB36 = value;
                if (_txtSumPartB36 != null)
                {
                    _txtSumPartB36.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// When code writes a new value into this box, the TextChanged that raises also runs
        /// txtPartB35_TextChanged, just as typing would.
        /// </summary>
        internal virtual TextBox txttotalPartB34vi
        {
            get
            {
                return _txttotalPartB34vi;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB35_TextChanged);
                if (_txttotalPartB34vi != null)
                {
                    _txttotalPartB34vi.TextChanged -= value2;
                }

                _txttotalPartB34vi = value;
                if (_txttotalPartB34vi != null)
                {
                    _txttotalPartB34vi.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Third of the five boxes sharing txtPartB34v_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB34iii
        {
            get
            {
                return _txtPartB34iii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB34v_TextChanged);
                if (_txtPartB34iii != null)
                {
                    _txtPartB34iii.TextChanged -= value2;
                }

                _txtPartB34iii = value;
                if (_txtPartB34iii != null)
                {
                    _txtPartB34iii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Shares txtPartB35_TextChanged with the two total boxes txttotalPartB34vi and
        /// txttotalPartB33x.
        /// </summary>
        internal virtual TextBox txtPartB35
        {
            get
            {
                return _txtPartB35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB35_TextChanged);
                if (_txtPartB35 != null)
                {
                    _txtPartB35.TextChanged -= value2;
                }

                _txtPartB35 = value;
                if (_txtPartB35 != null)
                {
                    _txtPartB35.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Labels 829 to 833 only store and return their control.
        /// </summary>
        internal virtual Label Label829
        {
            get
            {
                return _Label829;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label829 = value;
            }
        }

        internal virtual Label Label830
        {
            get
            {
                return _Label830;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label830 = value;
            }
        }

        internal virtual Label Label831
        {
            get
            {
                return _Label831;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label831 = value;
            }
        }

        internal virtual Label Label832
        {
            get
            {
                return _Label832;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label832 = value;
            }
        }

        internal virtual Label Label833
        {
            get
            {
                return _Label833;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label833 = value;
            }
        }

        /// <summary>
        /// One of three txtPartB33 boxes on txtPartB33ix_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB33vii
        {
            get
            {
                return _txtPartB33vii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33vii != null)
                {
                    _txtPartB33vii.TextChanged -= value2;
                }

                _txtPartB33vii = value;
                if (_txtPartB33vii != null)
                {
                    _txtPartB33vii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Also attaches txtPartB34v_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB34ii
        {
            get
            {
                return _txtPartB34ii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB34v_TextChanged);
                if (_txtPartB34ii != null)
                {
                    _txtPartB34ii.TextChanged -= value2;
                }

                _txtPartB34ii = value;
                if (_txtPartB34ii != null)
                {
                    _txtPartB34ii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Fifth box wired to txtPartB34v_TextChanged.
        /// </summary>
        internal virtual TextBox txtPartB34i
        {
            get
            {
                return _txtPartB34i;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB34v_TextChanged);
                if (_txtPartB34i != null)
                {
                    _txtPartB34i.TextChanged -= value2;
                }

                _txtPartB34i = value;
                if (_txtPartB34i != null)
                {
                    _txtPartB34i.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Like txttotalPartB34vi, this total box feeds txtPartB35_TextChanged, so changing its
        /// text runs that handler.
        /// </summary>
        internal virtual TextBox txttotalPartB33x
        {
            get
            {
                return _txttotalPartB33x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB35_TextChanged);
                if (_txttotalPartB33x != null)
                {
                    _txttotalPartB33x.TextChanged -= value2;
                }

                _txttotalPartB33x = value;
                if (_txttotalPartB33x != null)
                {
                    _txttotalPartB33x.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The box whose name matches the shared txtPartB33ix_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtPartB33ix
        {
            get
            {
                return _txtPartB33ix;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33ix != null)
                {
                    _txtPartB33ix.TextChanged -= value2;
                }

                _txtPartB33ix = value;
                if (_txtPartB33ix != null)
                {
                    _txtPartB33ix.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Third box on txtPartB33ix_TextChanged, alongside txtPartB33vii and txtPartB33ix.
        /// </summary>
        internal virtual TextBox txtPartB33viii
        {
            get
            {
                return _txtPartB33viii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33viii != null)
                {
                    _txtPartB33viii.TextChanged -= value2;
                }

                _txtPartB33viii = value;
                if (_txtPartB33viii != null)
                {
                    _txtPartB33viii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Labels 822 to 825 follow the same store-only setter as every other label here.
        /// </summary>
        internal virtual Label Label822
        {
            get
            {
                return _Label822;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label822 = value;
            }
        }

        internal virtual Label Label823
        {
            get
            {
                return _Label823;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label823 = value;
            }
        }

        internal virtual Label Label824
        {
            get
            {
                return _Label824;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label824 = value;
            }
        }

        /// <summary>
        /// Last label property; like the others, it changes no event subscriptions when set.
        /// </summary>
        internal virtual Label Label825
        {
            get
            {
                return _Label825;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label825 = value;
            }
        }
    }
}
