/*
 * Loads the rows of table IT_TablePrint that belong to the ITR-3 return into a set of DataTable
 * fields on this form, one field per Description value. The assessee number and assessment year
 * come from static members of TPITRMod1, which must be set before FillITRDetails runs. The SQL
 * text for each query is built into the shared static TPITRMod1.strsql and passed straight to
 * Connect.GetTable. In "Saved" mode each field gets its own query filtered by Description. In any
 * other mode a single query is run and every field receives a copy of its result. Both branches
 * assign the same 23 fields, so each one holds a table after the call.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Doubles every single quote so the value can sit inside a single-quoted SQL literal, e.g.
        /// A'B becomes A''B, giving AY='A''B' in the query. A null input stays null; string.Concat
        /// treats a null element as empty, so a null AY produces AY=''.
        /// </summary>
        private static string EscapeSqlLiteral(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Fills the 23 DataTable fields from IT_TablePrint; strMode chooses between
        /// per-Description queries and one shared result copied into every field.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            // CompareString with TextCompare false is a binary, case-sensitive match, so only the
            // exact text "Saved" takes the first branch; "saved", null or any other value falls
            // through to else.
            bool flag = Operators.CompareString(strMode, "Saved", false) == 0;
            if (flag)
            {
                // The assessee number is placed unquoted as its ToString text, while AY is quoted
                // and escaped; with assessee 12 and AY A'B this builds ...AssesseeNo=12 and
                // AY='A''B' and ITRType='ITR-3' and Description='Sal_89A'.
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='Sal_89A'"
                });
                // strsql is overwritten by every query in this method, so each string must be
                // built immediately before its own GetTable call; after the method returns it
                // holds the ESOP query.
                this.dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_2dDed'"
                });
                // The next several blocks repeat the same pattern for the LTCG descriptions,
                // changing only the Description literal and the target field; a wrong literal
                // would silently load another section's rows into the field.
                this.dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_2a'"
                });
                this.dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_Improve'"
                });
                this.dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_10dDed'"
                });
                this.dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'"
                });
                this.dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_Land'"
                });
                this.dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='LTCG_LandDed'"
                });
                this.dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='STCG_DeemedCG'"
                });
                // STCG_DeemedCG starts the STCG descriptions, which are loaded one at a time
                // exactly like the LTCG ones.
                this.dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='STCG_6FDed'"
                });
                this.dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='STCG_2a'"
                });
                this.dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='STCG_LandDed'"
                });
                this.dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='STCG_Land'"
                });
                this.dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_TR_OOR'"
                });
                // The PL_ descriptions follow; each result goes to the field whose suffix matches
                // its Description literal.
                this.dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_TR_ODE'"
                });
                this.dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_AOI'"
                });
                this.dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_OthEx'"
                });
                this.dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_BadD'"
                });
                this.dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_OthBadD'"
                });
                this.dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='PL_44AE'"
                });
                this.dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='BP_Exempt'"
                });
                // BP_Exempt and BP_IncCredited are loaded the same way as the preceding
                // descriptions.
                this.dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='BP_IncCredited'"
                });
                this.dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = string.Concat(new string[]
                {
                    "Select * from IT_TablePrint where AssesseeNo=",
                    TPITRMod1.intAssesseeNo.ToString(),
                    " and AY='",
                    EscapeSqlLiteral(TPITRMod1.strAY),
                    "' and ITRType='ITR-3' and Description='ESOP'"
                });
                // ESOP is the last of the 23 queries; every field in this branch reflects the
                // database state at the moment of its own call, since the queries run one after
                // another.
                this.dtESOP = Connect.GetTable(TPITRMod1.strsql);
            }
            else
            {
                // Any mode other than "Saved" runs one query for the fixed assessee number -1,
                // written here as a quoted literal, unlike the unquoted number in the saved
                // branch. There is no Description filter, so the result holds whatever ITR-3 rows
                // exist for -1 in this AY.
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "' and ITRType='ITR-3'";
                // dtLTCG_2dDed is filled first because it is the source for every Copy below;
                // moving any Copy above this line would copy the previous contents of the field.
                this.dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                // DataTable.Copy duplicates both the columns and the rows, so each field gets its
                // own independent table and later edits to one do not change the others.
                this.dtLTCG_10dDed = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_Improve = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_DeemedInc = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_Land = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_LandDed = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_2a = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_DeemedCG = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_6FDed = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_LandDed = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_Land = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_2a = this.dtLTCG_2dDed.Copy();
                this.dtPL_TR_OOR = this.dtLTCG_2dDed.Copy();
                this.dtPL_TR_ODE = this.dtLTCG_2dDed.Copy();
                this.dtPL_AOI = this.dtLTCG_2dDed.Copy();
                this.dtPL_OthEx = this.dtLTCG_2dDed.Copy();
                this.dtPL_BadD = this.dtLTCG_2dDed.Copy();
                this.dtPL_OthBadD = this.dtLTCG_2dDed.Copy();
                this.dtPL_44AE = this.dtLTCG_2dDed.Copy();
                this.dtBP_Exempt = this.dtLTCG_2dDed.Copy();
                this.dtBP_IncCredited = this.dtLTCG_2dDed.Copy();
                // dtSal_89A is loaded first in the saved branch but copied near the end here; the
                // order of these copies does not matter because each one reads only dtLTCG_2dDed.
                this.dtSal_89A = this.dtLTCG_2dDed.Copy();
                // ESOP is the last of the 23 fields, so this branch covers every field the saved
                // branch assigns.
                this.dtESOP = this.dtLTCG_2dDed.Copy();
            }
        }
    }
}
