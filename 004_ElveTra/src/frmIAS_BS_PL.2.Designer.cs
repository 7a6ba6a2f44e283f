using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using ElveTra;
using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb; 

namespace ElveTra
{
    public partial class frmIAS_BS_PL : System.Windows.Forms.Form
    {
        private void LoadBS()
        {
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                int lRow;

                for (int i= 0; i <= dt.Rows.Count - 1; i++)
                {
                    for (lRow = 0; lRow <= sprBSLiability_Sheet1.NonEmptyRowCount - 1; lRow++)
                    {
                        if (Operators.ConditionalCompareObjectEqual(sprBSLiability_Sheet1.Cells[lRow, 5].Tag, dt.Rows[i]["Description"].ToString().Trim(), false))
                        {
                            sprBSLiability_Sheet1.Cells[lRow, 6].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            break;
                        }
                    }
                                       
                    for (lRow = 0; lRow <= sprBSAsset_Sheet1.NonEmptyRowCount - 1; lRow++)
                    {
                        if (Operators.ConditionalCompareObjectEqual(sprBSAsset_Sheet1.Cells[lRow, 5].Tag, dt.Rows[i]["Description"].ToString().Trim(), false))
                        {
                            sprBSAsset_Sheet1.Cells[lRow, 6].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            break;
                        }
                    }
                }
            }
        }
    }
}
