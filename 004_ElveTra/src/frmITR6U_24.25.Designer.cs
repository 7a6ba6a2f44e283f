using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.DedUs10DetailJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.DedUs10DetailJSon.UndertakingJSon;

namespace ElveTra;

public partial class frmITR6U_24 : System.Windows.Forms.Form
{
    int i;

    private void ImportSchedule10AA(ref ITR6JSon ITR6)
    {
        if ((ITR6.Schedule10AA is not null))
        {
            i = 0;
            if ((ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy is not null))
            {
                foreach (DedFromUndertakingWithAyJSon Undertaking in ITR6.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                {
                    if (i >= checked(sprSch10AA_Sheet1.RowCount - 1))
                        sprSch10AA_Sheet1.RowCount = checked(sprSch10AA_Sheet1.RowCount + 1);
                    sprSch10AA_Sheet1.Cells[i, 0].Text = Undertaking.AssmtYrUnit;
                    sprSch10AA_Sheet1.Cells[i, 1].Value = Undertaking.DedUs10Sub;
                    i = checked(i + 1);
                }
            }
        }

        sprSch10AA_Change(null, null);
    }
}
