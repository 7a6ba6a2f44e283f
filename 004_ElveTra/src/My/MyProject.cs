// ElveTra.My: what the Visual Basic compiler generates for a WindowsForms project (My.Forms default
// instances, My.Computer, My.Application), written out for this C# project whose files call them.
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;

namespace ElveTra.My
{
    /// <summary>
    /// StandardModule lets Visual Basic callers use these members without the class name, and
    /// HideModuleName keeps MyProject out of their completion lists. C# callers still write
    /// My.MyProject.Forms, as the Default properties in FormDefaults do.
    /// </summary>
    [StandardModule]
    [HideModuleName]
    internal static class MyProject
    {
        /// <summary>
        /// Backing fields for the three properties below. Each is null until its property is first
        /// read, and nothing here clears them afterwards, so the first object made is kept for the
        /// life of the process.
        /// </summary>
        private static MyComputer m_Computer;
        private static MyApplication m_Application;
        private static MyForms m_Forms;

        /// <summary>
        /// Made on first read through the ?? assignment; later reads return the same MyComputer,
        /// which carries only the members of Microsoft.VisualBasic.Devices.Computer.
        /// </summary>
        internal static MyComputer Computer
        {
            get { return m_Computer ?? (m_Computer = new MyComputer()); }
        }

        /// <summary>
        /// Same first-use pattern; MyApplication adds nothing, so callers get only what
        /// WindowsFormsApplicationBase offers.
        /// </summary>
        internal static MyApplication Application
        {
            get { return m_Application ?? (m_Application = new MyApplication()); }
        }

        /// <summary>
        /// One MyForms object holds every default form, and its form fields are instance fields
        /// rather than static ones, so callers see the same forms only by going through this
        /// property.
        /// </summary>
        internal static MyForms Forms
        {
            get { return m_Forms ?? (m_Forms = new MyForms()); }
        }

        /// <summary>Default instances of the program's forms, made on first use and again after the form is disposed.</summary>
        internal sealed class MyForms
        {
            /// <summary>
            /// Returns the held form while it is usable and a new one otherwise, and the getters
            /// store the result back. Example: frmMain is shown with Show() and then closed, so it
            /// is disposed and IsDisposed is true; the next read of Forms.frmMain builds a new
            /// frmMain with freshly initialised controls.
            /// </summary>
            private static T Create__Instance__<T>(T Instance) where T : Form, new()
            {
                // The new() constraint is what allows new T() here, so every form type handled
                // this way needs a public parameterless constructor.
                if (Instance == null || Instance.IsDisposed)
                    return new T();
                return Instance;
            }

            /// <summary>
            /// Backs every setter. Assigning the current value changes nothing, assigning null
            /// disposes the held form and clears the field, and any other form is refused, so a
            /// caller cannot swap in its own instance.
            /// </summary>
            private static void Dispose__Instance__<T>(ref T instance, T value) where T : Form
            {
                if (value == instance)
                    return;
                // A different non-null form raises ArgumentException, which keeps the default
                // instance owned by this class.
                if (value != null)
                    throw new ArgumentException("Property can only be set to Nothing");
                // Disposing closes the form's window if it is open and frees its handle. The next
                // read of the property then makes a new form, through Create__Instance__ or, for
                // the business-code master, through reflection.
                if (instance != null)
                    instance.Dispose();
                // Cleared through the ref parameter, so the caller's own m_ field is what becomes
                // null.
                instance = null;
            }

            /// <summary>
            /// Typed as Form rather than a concrete class because the form's class lives in another
            /// executable and is only found at run time.
            /// </summary>
            public Form m_frmBusinessMasterCode;

            /// <summary>
            /// The main program's business-code master (WindowsApplication1.frmBusinessMasterCode), taken from
            /// the main program's exe beside this one; this program is started from the main program's folder.
            /// </summary>
            public Form frmBusinessMasterCode
            {
                get
                {
                    // Uses the same reuse rule as Create__Instance__. The form is built by
                    // reflection here because no type from the other program is referenced at
                    // compile time.
                    if (m_frmBusinessMasterCode == null || m_frmBusinessMasterCode.IsDisposed)
                    {
                        // LoadFrom looks in Application.StartupPath, the folder of this program's
                        // executable. If WindowsApplication1.exe is not there, the first read of
                        // this property throws FileNotFoundException.
                        var asmMain = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "WindowsApplication1.exe"));
                        // With throwOnError set to true, GetType throws when the class is missing
                        // instead of returning null. Activator.CreateInstance needs a public
                        // parameterless constructor, and the cast throws InvalidCastException if
                        // the class is not a Form.
                        m_frmBusinessMasterCode = (Form)Activator.CreateInstance(asmMain.GetType("WindowsApplication1.frmBusinessMasterCode", true));
                    }
                    return m_frmBusinessMasterCode;
                }
                // Goes through the shared setter, so only null is accepted; the next get then
                // loads and creates the form again.
                set { Dispose__Instance__(ref m_frmBusinessMasterCode, value); }
            }

            /// <summary>
            /// Each pair from here on follows one pattern. A public field holds the form and may be
            /// null or disposed when read directly. A property calls Create__Instance__ and writes
            /// the result back, so reading the property is the way to get a usable form.
            /// </summary>
            public frmComputationDetails m_frmComputationDetails;

            public frmComputationDetails frmComputationDetails
            {
                // The form is stored before it is returned. Without that, each read of a disposed
                // form would build another new one, and settings made through one read would be
                // lost on the next.
                get { m_frmComputationDetails = Create__Instance__(m_frmComputationDetails); return m_frmComputationDetails; }
                // Setting Forms.frmComputationDetails to null disposes the held form; setting it
                // to any other form throws.
                set { Dispose__Instance__(ref m_frmComputationDetails, value); }
            }

            public frmIAS_BS_PL m_frmIAS_BS_PL;

            public frmIAS_BS_PL frmIAS_BS_PL
            {
                get { m_frmIAS_BS_PL = Create__Instance__(m_frmIAS_BS_PL); return m_frmIAS_BS_PL; }
                set { Dispose__Instance__(ref m_frmIAS_BS_PL, value); }
            }

            /// <summary>
            /// frmITR1U_24 and frmITR1_24 are distinct types with their own fields, so each form
            /// here keeps or rebuilds its instance without affecting the others.
            /// </summary>
            public frmITR1U_24 m_frmITR1U_24;

            /// <summary>
            /// Reading the property creates the form with new T() but does not show it; the caller
            /// still has to call Show or ShowDialog.
            /// </summary>
            public frmITR1U_24 frmITR1U_24
            {
                get { m_frmITR1U_24 = Create__Instance__(m_frmITR1U_24); return m_frmITR1U_24; }
                set { Dispose__Instance__(ref m_frmITR1U_24, value); }
            }

            public frmITR1U_25 m_frmITR1U_25;

            public frmITR1U_25 frmITR1U_25
            {
                get { m_frmITR1U_25 = Create__Instance__(m_frmITR1U_25); return m_frmITR1U_25; }
                set { Dispose__Instance__(ref m_frmITR1U_25, value); }
            }

            public frmITR1_24 m_frmITR1_24;

            public frmITR1_24 frmITR1_24
            {
                get { m_frmITR1_24 = Create__Instance__(m_frmITR1_24); return m_frmITR1_24; }
                set { Dispose__Instance__(ref m_frmITR1_24, value); }
            }

            /// <summary>
            /// frmITR1_25.Default in FormDefaults returns this property, so code that uses Default
            /// and code that uses My.MyProject.Forms share one instance.
            /// </summary>
            public frmITR1_25 m_frmITR1_25;

            public frmITR1_25 frmITR1_25
            {
                get { m_frmITR1_25 = Create__Instance__(m_frmITR1_25); return m_frmITR1_25; }
                set { Dispose__Instance__(ref m_frmITR1_25, value); }
            }

            public frmITR1_26 m_frmITR1_26;

            public frmITR1_26 frmITR1_26
            {
                get { m_frmITR1_26 = Create__Instance__(m_frmITR1_26); return m_frmITR1_26; }
                set { Dispose__Instance__(ref m_frmITR1_26, value); }
            }

            public frmITR2U_24 m_frmITR2U_24;

            public frmITR2U_24 frmITR2U_24
            {
                get { m_frmITR2U_24 = Create__Instance__(m_frmITR2U_24); return m_frmITR2U_24; }
                set { Dispose__Instance__(ref m_frmITR2U_24, value); }
            }

            public frmITR2U_25 m_frmITR2U_25;

            public frmITR2U_25 frmITR2U_25
            {
                get { m_frmITR2U_25 = Create__Instance__(m_frmITR2U_25); return m_frmITR2U_25; }
                set { Dispose__Instance__(ref m_frmITR2U_25, value); }
            }

            public frmITR2_24 m_frmITR2_24;

            public frmITR2_24 frmITR2_24
            {
                get { m_frmITR2_24 = Create__Instance__(m_frmITR2_24); return m_frmITR2_24; }
                set { Dispose__Instance__(ref m_frmITR2_24, value); }
            }

            /// <summary>
            /// frmITR2_25.Default returns this property as well, so both ways of reaching the form
            /// give the same object.
            /// </summary>
            public frmITR2_25 m_frmITR2_25;

            public frmITR2_25 frmITR2_25
            {
                get { m_frmITR2_25 = Create__Instance__(m_frmITR2_25); return m_frmITR2_25; }
                set { Dispose__Instance__(ref m_frmITR2_25, value); }
            }

            public frmITR2_26 m_frmITR2_26;

            public frmITR2_26 frmITR2_26
            {
                get { m_frmITR2_26 = Create__Instance__(m_frmITR2_26); return m_frmITR2_26; }
                set { Dispose__Instance__(ref m_frmITR2_26, value); }
            }

            public frmITR3U_24 m_frmITR3U_24;

            public frmITR3U_24 frmITR3U_24
            {
                get { m_frmITR3U_24 = Create__Instance__(m_frmITR3U_24); return m_frmITR3U_24; }
                set { Dispose__Instance__(ref m_frmITR3U_24, value); }
            }

            public frmITR3U_25 m_frmITR3U_25;

            public frmITR3U_25 frmITR3U_25
            {
                get { m_frmITR3U_25 = Create__Instance__(m_frmITR3U_25); return m_frmITR3U_25; }
                set { Dispose__Instance__(ref m_frmITR3U_25, value); }
            }

            public frmITR3_24 m_frmITR3_24;

            public frmITR3_24 frmITR3_24
            {
                get { m_frmITR3_24 = Create__Instance__(m_frmITR3_24); return m_frmITR3_24; }
                set { Dispose__Instance__(ref m_frmITR3_24, value); }
            }

            public frmITR3_25 m_frmITR3_25;

            public frmITR3_25 frmITR3_25
            {
                get { m_frmITR3_25 = Create__Instance__(m_frmITR3_25); return m_frmITR3_25; }
                set { Dispose__Instance__(ref m_frmITR3_25, value); }
            }

            public frmITR3_26 m_frmITR3_26;

            public frmITR3_26 frmITR3_26
            {
                get { m_frmITR3_26 = Create__Instance__(m_frmITR3_26); return m_frmITR3_26; }
                set { Dispose__Instance__(ref m_frmITR3_26, value); }
            }

            public frmITR4U_24 m_frmITR4U_24;

            public frmITR4U_24 frmITR4U_24
            {
                get { m_frmITR4U_24 = Create__Instance__(m_frmITR4U_24); return m_frmITR4U_24; }
                set { Dispose__Instance__(ref m_frmITR4U_24, value); }
            }

            public frmITR4U_25 m_frmITR4U_25;

            public frmITR4U_25 frmITR4U_25
            {
                get { m_frmITR4U_25 = Create__Instance__(m_frmITR4U_25); return m_frmITR4U_25; }
                set { Dispose__Instance__(ref m_frmITR4U_25, value); }
            }

            public frmITR4_24 m_frmITR4_24;

            public frmITR4_24 frmITR4_24
            {
                get { m_frmITR4_24 = Create__Instance__(m_frmITR4_24); return m_frmITR4_24; }
                set { Dispose__Instance__(ref m_frmITR4_24, value); }
            }

            /// <summary>
            /// frmITR4_25.Default is tied to this property in the same way.
            /// </summary>
            public frmITR4_25 m_frmITR4_25;

            public frmITR4_25 frmITR4_25
            {
                get { m_frmITR4_25 = Create__Instance__(m_frmITR4_25); return m_frmITR4_25; }
                set { Dispose__Instance__(ref m_frmITR4_25, value); }
            }

            public frmITR4_26 m_frmITR4_26;

            public frmITR4_26 frmITR4_26
            {
                get { m_frmITR4_26 = Create__Instance__(m_frmITR4_26); return m_frmITR4_26; }
                set { Dispose__Instance__(ref m_frmITR4_26, value); }
            }

            public frmITR5U_24 m_frmITR5U_24;

            public frmITR5U_24 frmITR5U_24
            {
                get { m_frmITR5U_24 = Create__Instance__(m_frmITR5U_24); return m_frmITR5U_24; }
                set { Dispose__Instance__(ref m_frmITR5U_24, value); }
            }

            public frmITR5U_25 m_frmITR5U_25;

            public frmITR5U_25 frmITR5U_25
            {
                get { m_frmITR5U_25 = Create__Instance__(m_frmITR5U_25); return m_frmITR5U_25; }
                set { Dispose__Instance__(ref m_frmITR5U_25, value); }
            }

            public frmITR5_24 m_frmITR5_24;

            public frmITR5_24 frmITR5_24
            {
                get { m_frmITR5_24 = Create__Instance__(m_frmITR5_24); return m_frmITR5_24; }
                set { Dispose__Instance__(ref m_frmITR5_24, value); }
            }

            public frmITR5_25 m_frmITR5_25;

            public frmITR5_25 frmITR5_25
            {
                get { m_frmITR5_25 = Create__Instance__(m_frmITR5_25); return m_frmITR5_25; }
                set { Dispose__Instance__(ref m_frmITR5_25, value); }
            }

            public frmITR5_26 m_frmITR5_26;

            public frmITR5_26 frmITR5_26
            {
                get { m_frmITR5_26 = Create__Instance__(m_frmITR5_26); return m_frmITR5_26; }
                set { Dispose__Instance__(ref m_frmITR5_26, value); }
            }

            /// <summary>
            /// frmITR622_Oth and frmITR6_Oth, further down, are separate types, and each has its
            /// own cached instance.
            /// </summary>
            public frmITR622_Oth m_frmITR622_Oth;

            public frmITR622_Oth frmITR622_Oth
            {
                get { m_frmITR622_Oth = Create__Instance__(m_frmITR622_Oth); return m_frmITR622_Oth; }
                set { Dispose__Instance__(ref m_frmITR622_Oth, value); }
            }

            public frmITR6U_24 m_frmITR6U_24;

            public frmITR6U_24 frmITR6U_24
            {
                get { m_frmITR6U_24 = Create__Instance__(m_frmITR6U_24); return m_frmITR6U_24; }
                set { Dispose__Instance__(ref m_frmITR6U_24, value); }
            }

            public frmITR6U_25 m_frmITR6U_25;

            public frmITR6U_25 frmITR6U_25
            {
                get { m_frmITR6U_25 = Create__Instance__(m_frmITR6U_25); return m_frmITR6U_25; }
                set { Dispose__Instance__(ref m_frmITR6U_25, value); }
            }

            public frmITR6_24 m_frmITR6_24;

            public frmITR6_24 frmITR6_24
            {
                get { m_frmITR6_24 = Create__Instance__(m_frmITR6_24); return m_frmITR6_24; }
                set { Dispose__Instance__(ref m_frmITR6_24, value); }
            }

            public frmITR6_25 m_frmITR6_25;

            public frmITR6_25 frmITR6_25
            {
                get { m_frmITR6_25 = Create__Instance__(m_frmITR6_25); return m_frmITR6_25; }
                set { Dispose__Instance__(ref m_frmITR6_25, value); }
            }

            public frmITR6_26 m_frmITR6_26;

            public frmITR6_26 frmITR6_26
            {
                get { m_frmITR6_26 = Create__Instance__(m_frmITR6_26); return m_frmITR6_26; }
                set { Dispose__Instance__(ref m_frmITR6_26, value); }
            }

            public frmITR6_Oth m_frmITR6_Oth;

            public frmITR6_Oth frmITR6_Oth
            {
                get { m_frmITR6_Oth = Create__Instance__(m_frmITR6_Oth); return m_frmITR6_Oth; }
                set { Dispose__Instance__(ref m_frmITR6_Oth, value); }
            }

            public frmITR7U_24 m_frmITR7U_24;

            public frmITR7U_24 frmITR7U_24
            {
                get { m_frmITR7U_24 = Create__Instance__(m_frmITR7U_24); return m_frmITR7U_24; }
                set { Dispose__Instance__(ref m_frmITR7U_24, value); }
            }

            public frmITR7U_25 m_frmITR7U_25;

            public frmITR7U_25 frmITR7U_25
            {
                get { m_frmITR7U_25 = Create__Instance__(m_frmITR7U_25); return m_frmITR7U_25; }
                set { Dispose__Instance__(ref m_frmITR7U_25, value); }
            }

            public frmITR7_24 m_frmITR7_24;

            public frmITR7_24 frmITR7_24
            {
                get { m_frmITR7_24 = Create__Instance__(m_frmITR7_24); return m_frmITR7_24; }
                set { Dispose__Instance__(ref m_frmITR7_24, value); }
            }

            public frmITR7_25 m_frmITR7_25;

            public frmITR7_25 frmITR7_25
            {
                get { m_frmITR7_25 = Create__Instance__(m_frmITR7_25); return m_frmITR7_25; }
                set { Dispose__Instance__(ref m_frmITR7_25, value); }
            }

            public frmITR7_26 m_frmITR7_26;

            public frmITR7_26 frmITR7_26
            {
                get { m_frmITR7_26 = Create__Instance__(m_frmITR7_26); return m_frmITR7_26; }
                set { Dispose__Instance__(ref m_frmITR7_26, value); }
            }

            public frmITR80C m_frmITR80C;

            public frmITR80C frmITR80C
            {
                get { m_frmITR80C = Create__Instance__(m_frmITR80C); return m_frmITR80C; }
                set { Dispose__Instance__(ref m_frmITR80C, value); }
            }

            public frmMain m_frmMain;

            /// <summary>
            /// A disposed frmMain is replaced on the next read, but code that kept its own
            /// reference to the old form still holds the disposed object.
            /// </summary>
            public frmMain frmMain
            {
                get { m_frmMain = Create__Instance__(m_frmMain); return m_frmMain; }
                set { Dispose__Instance__(ref m_frmMain, value); }
            }

            public frmOnlineUploadReturn m_frmOnlineUploadReturn;

            /// <summary>
            /// A form that is still open is returned as it is, so two callers reading this property
            /// get the same window in its current state.
            /// </summary>
            public frmOnlineUploadReturn frmOnlineUploadReturn
            {
                get { m_frmOnlineUploadReturn = Create__Instance__(m_frmOnlineUploadReturn); return m_frmOnlineUploadReturn; }
                set { Dispose__Instance__(ref m_frmOnlineUploadReturn, value); }
            }

            public frmTaxAuditCompare m_frmTaxAuditCompare;

            public frmTaxAuditCompare frmTaxAuditCompare
            {
                get { m_frmTaxAuditCompare = Create__Instance__(m_frmTaxAuditCompare); return m_frmTaxAuditCompare; }
                set { Dispose__Instance__(ref m_frmTaxAuditCompare, value); }
            }

            public frmWebBrowser m_frmWebBrowser;

            /// <summary>
            /// The last form entry. Any form added to the program needs its own field and property
            /// pair here, and its type needs a parameterless constructor to satisfy
            /// Create__Instance__.
            /// </summary>
            public frmWebBrowser frmWebBrowser
            {
                get { m_frmWebBrowser = Create__Instance__(m_frmWebBrowser); return m_frmWebBrowser; }
                set { Dispose__Instance__(ref m_frmWebBrowser, value); }
            }
        }
    }

    /// <summary>
    /// Empty subclass, so every member comes from Microsoft.VisualBasic.Devices.Computer.
    /// </summary>
    internal class MyComputer : Computer
    {
    }

    /// <summary>
    /// Empty subclass of WindowsFormsApplicationBase; this class sets none of the base class's
    /// startup options, such as main form, splash screen or single-instance mode.
    /// </summary>
    internal class MyApplication : WindowsFormsApplicationBase
    {
    }
}
