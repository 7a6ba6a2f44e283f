namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {

        private void ImportSchedule10AA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule10AA) == false)
            {
                i = 0;
                if (Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy) == false)
                {
                    foreach (var B1 in ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        if (i >= sprSch10AA_Sheet1.RowCount - 1)
                            sprSch10AA_Sheet1.RowCount += 1;
                        sprSch10AA_Sheet1.Cells[i, 0].Text = B1.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[i, 1].Value = B1.DedUs10Sub;
                        i += 1;
                    }
                }

            }
            sprSch10AA_Change(null, null);
        }
    }
}
