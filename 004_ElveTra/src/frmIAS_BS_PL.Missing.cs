namespace ElveTra
{
    // Members that frmIAS_BS_PL's files name and that no file of this part holds.
    public partial class frmIAS_BS_PL
    {
        private void LoadPL()
        {
            TPITRMod1.JobNotInPart("frmIAS_BS_PL.LoadPL");
        }

        private void btnSavePL_Click(object sender, global::System.EventArgs e)
        {
            TPITRMod1.JobNotInPart("frmIAS_BS_PL.btnSavePL_Click");
        }
    }
}
