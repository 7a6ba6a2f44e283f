namespace ElveTra
{
    // The Load handler that frmWebBrowser's designer attaches and no file holds: the browser control is
    // switched to the current Internet Explorer emulation (WebVerion) before the portal page loads.
    public partial class frmWebBrowser
    {
        private void frmWebBrowser_Load(object sender, global::System.EventArgs e)
        {
            WebVerion();
        }
    }
}
