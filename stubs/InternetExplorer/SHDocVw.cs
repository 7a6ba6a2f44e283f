// Stand-in for the SHDocVw COM interop (Internet Explorer automation, also made by
// CreateObject("InternetExplorer.Application")). Internet Explorer is a host program not to be had
// here: the window is never shown, each navigation is recorded and completes at once, and the
// document it leaves is empty (see mshtml.HTMLDocument).
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace SHDocVw
{
    public enum tagREADYSTATE
    {
        READYSTATE_UNINITIALIZED = 0,
        READYSTATE_COMPLETE = 4
    }

    [ProgId("InternetExplorer.Application")]
    public class InternetExplorer
    {
        /// <summary>Every address navigated to by any browser of this process, in order.</summary>
        public static readonly List<string> Navigations = new List<string>();

        public bool Visible { get; set; }
        public bool AddressBar { get; set; }
        public int Left { get; set; }
        public int Top { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
        public string LocationURL { get; private set; } = "";
        public tagREADYSTATE ReadyState { get; private set; } = tagREADYSTATE.READYSTATE_UNINITIALIZED;
        public bool Busy { get { return false; } }
        public mshtml.HTMLDocument Document { get; private set; } = new mshtml.HTMLDocument();

        public void Navigate(string URL)
        {
            lock (Navigations) Navigations.Add(URL);
            if (URL != null && URL.StartsWith("javascript:", System.StringComparison.OrdinalIgnoreCase))
            {
                Document.parentWindow.execScript(URL.Substring("javascript:".Length), "javascript");
            }
            else
            {
                LocationURL = URL;
                Document = new mshtml.HTMLDocument();
            }
            ReadyState = tagREADYSTATE.READYSTATE_COMPLETE;
        }
    }

    /// <summary>The medium-integrity browser: the same here.</summary>
    public class InternetExplorerMedium : InternetExplorer { }
}

namespace Interop.SHDocVw
{
    /// <summary>The browser under the namespace of the interop assembly's name, which some files import.</summary>
    public class InternetExplorer : global::SHDocVw.InternetExplorer { }
}
