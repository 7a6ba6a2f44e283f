namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void ImportSchedule10AA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!ReferenceEquals(ITR6.Schedule10AA, null))
            {
                i = 0;
                if (!ReferenceEquals(ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy, null))
                {
                    foreach (var itemDedFrmUnderTkngWithAY in ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        if (i >= sprSch10AA_Sheet1.RowCount - 1)
                        {
                            sprSch10AA_Sheet1.RowCount += 1;
                        }

                        sprSch10AA_Sheet1.Cells[i, 0].Text = itemDedFrmUnderTkngWithAY.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[i, 1].Value = (object)itemDedFrmUnderTkngWithAY.DedUs10Sub;
                        i = checked(i + 1);
                    }
                }
            }

            sprSch10AA_Change(null, null);
        }
    }
}
