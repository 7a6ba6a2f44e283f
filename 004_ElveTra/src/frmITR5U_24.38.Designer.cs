using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void WordCG(
            ref BookmarksNavigator bookmarkNavigator,
            ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat,
            ref WordDocument document)
        {
            int num1;
            if (this.dtSTCG_Land.Rows.Count > 0)
            {
                num1 = checked(this.dtSTCG_Land.Rows.Count - 1);
                for (int index1 = 0; index1 <= num1; ++index1)
                {
                    int num2 = checked(index1 + 1);
                    IWTable table = document.Sections[0].Tables[59];
                    if (index1 < checked(this.dtSTCG_Land.Rows.Count - 1))
                        table.AddRow(true, true);
                    IWParagraph iwParagraph1 = ((WTextBody)table[num2, 0]).AddParagraph();
                    int num3 = checked(index1 + 1);
                    string str1 = num3.ToString();
                    iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph2 = ((WTextBody)table[num2, 1]).AddParagraph();
                    string str3 = this.dtSTCG_Land.Rows[index1]["Col1"].ToString();
                    iwParagraph2.AppendText(str3).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph3 = ((WTextBody)table[num2, 2]).AddParagraph();
                    string str4 = this.dtSTCG_Land.Rows[index1]["Col2"].ToString();
                    iwParagraph3.AppendText(str4).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph4 = ((WTextBody)table[num2, 3]).AddParagraph();
                    string str5 = this.dtSTCG_Land.Rows[index1]["Col3"].ToString();
                    iwParagraph4.AppendText(str5).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph5 = ((WTextBody)table[num2, 4]).AddParagraph();
                    string str6 = this.dtSTCG_Land.Rows[index1]["Col4"].ToString();
                    iwParagraph5.AppendText(str6).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph6 = ((WTextBody)table[num2, 5]).AddParagraph();
                    string str7 = this.dtSTCG_Land.Rows[index1]["Col5"].ToString();
                    iwParagraph6.AppendText(str7).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph7 = ((WTextBody)table[num2, 6]).AddParagraph();
                    string str8 = this.dtSTCG_Land.Rows[index1]["Col6"].ToString();
                    iwParagraph7.AppendText(str8).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph8 = ((WTextBody)table[num2, 7]).AddParagraph();
                    string str9 = this.dtSTCG_Land.Rows[index1]["Col7"].ToString();
                    iwParagraph8.AppendText(str9).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph9 = ((WTextBody)table[num2, 8]).AddParagraph();
                    string str10 = this.dtSTCG_Land.Rows[index1]["Col8"].ToString();
                    iwParagraph9.AppendText(str10).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph10 = ((WTextBody)table[num2, 9]).AddParagraph();
                    string str11 = this.dtSTCG_Land.Rows[index1]["Col9"].ToString();
                    iwParagraph10.AppendText(str11).ApplyCharacterFormat(characterformat);
                }
            }
            if (this.dtSTCG_DeemedCG.Rows.Count > 0)
            {
                num1 = checked(this.dtSTCG_DeemedCG.Rows.Count - 1);
                for (int index1 = 0; index1 <= num1; ++index1)
                {
                    int num2 = checked(index1 + 2);
                    IWTable table = document.Sections[0].Tables[61];
                    if (index1 < checked(this.dtSTCG_DeemedCG.Rows.Count - 1))
                        table.AddRow(true, true);
                    IWParagraph iwParagraph1 = ((WTextBody)table[num2, 3]).AddParagraph();
                    int num3 = checked(index1 + 1);
                    string str1 = num3.ToString();
                    iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph2 = ((WTextBody)table[num2, 4]).AddParagraph();
                    string str3 = this.dtSTCG_DeemedCG.Rows[index1]["Col1"].ToString();
                    iwParagraph2.AppendText(str3).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph3 = ((WTextBody)table[num2, 5]).AddParagraph();
                    string str4 = this.dtSTCG_DeemedCG.Rows[index1]["Col2"].ToString();
                    iwParagraph3.AppendText(str4).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph4 = ((WTextBody)table[num2, 6]).AddParagraph();
                    string str5 = this.dtSTCG_DeemedCG.Rows[index1]["Col3"].ToString();
                    iwParagraph4.AppendText(str5).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph5 = ((WTextBody)table[num2, 7]).AddParagraph();
                    string str6 = this.dtSTCG_DeemedCG.Rows[index1]["Col4"].ToString();
                    iwParagraph5.AppendText(str6).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph6 = ((WTextBody)table[num2, 8]).AddParagraph();
                    string str7 = this.dtSTCG_DeemedCG.Rows[index1]["Col5"].ToString();
                    iwParagraph6.AppendText(str7).ApplyCharacterFormat(characterformat);
                }
            }
            if (this.dtLTCG_Land.Rows.Count > 0)
            {
                num1 = checked(this.dtLTCG_Land.Rows.Count - 1);
                for (int index1 = 0; index1 <= num1; ++index1)
                {
                    int num2 = checked(index1 + 1);
                    IWTable table = document.Sections[0].Tables[65];
                    if (index1 < checked(this.dtLTCG_Land.Rows.Count - 1))
                        table.AddRow(true, true);
                    IWParagraph iwParagraph1 = ((WTextBody)table[num2, 0]).AddParagraph();
                    int num3 = checked(index1 + 1);
                    string str1 = num3.ToString();
                    iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph2 = ((WTextBody)table[num2, 1]).AddParagraph();
                    string str3 = this.dtLTCG_Land.Rows[index1]["Col1"].ToString();
                    iwParagraph2.AppendText(str3).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph3 = ((WTextBody)table[num2, 2]).AddParagraph();
                    string str4 = this.dtLTCG_Land.Rows[index1]["Col2"].ToString();
                    iwParagraph3.AppendText(str4).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph4 = ((WTextBody)table[num2, 3]).AddParagraph();
                    string str5 = this.dtLTCG_Land.Rows[index1]["Col3"].ToString();
                    iwParagraph4.AppendText(str5).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph5 = ((WTextBody)table[num2, 4]).AddParagraph();
                    string str6 = this.dtLTCG_Land.Rows[index1]["Col4"].ToString();
                    iwParagraph5.AppendText(str6).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph6 = ((WTextBody)table[num2, 5]).AddParagraph();
                    string str7 = this.dtLTCG_Land.Rows[index1]["Col5"].ToString();
                    iwParagraph6.AppendText(str7).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph7 = ((WTextBody)table[num2, 6]).AddParagraph();
                    string str8 = this.dtLTCG_Land.Rows[index1]["Col6"].ToString();
                    iwParagraph7.AppendText(str8).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph8 = ((WTextBody)table[num2, 7]).AddParagraph();
                    string str9 = this.dtLTCG_Land.Rows[index1]["Col7"].ToString();
                    iwParagraph8.AppendText(str9).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph9 = ((WTextBody)table[num2, 8]).AddParagraph();
                    string str10 = this.dtLTCG_Land.Rows[index1]["Col8"].ToString();
                    iwParagraph9.AppendText(str10).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph10 = ((WTextBody)table[num2, 9]).AddParagraph();
                    string str11 = this.dtLTCG_Land.Rows[index1]["Col9"].ToString();
                    iwParagraph10.AppendText(str11).ApplyCharacterFormat(characterformat);
                }
            }
            if (this.dtLTCG_DeemedInc.Rows.Count > 0)
            {
                num1 = checked(this.dtLTCG_DeemedInc.Rows.Count - 1);
                for (int index1 = 0; index1 <= num1; ++index1)
                {
                    int num2 = checked(index1 + 1);
                    IWTable table = document.Sections[0].Tables[67];
                    if (index1 < checked(this.dtLTCG_DeemedInc.Rows.Count - 1))
                        table.AddRow(true, true);
                    IWParagraph iwParagraph1 = ((WTextBody)table[num2, 1]).AddParagraph();
                    int num3 = checked(index1 + 1);
                    string str1 = num3.ToString();
                    iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph2 = ((WTextBody)table[num2, 2]).AddParagraph();
                    string str3 = this.dtLTCG_DeemedInc.Rows[index1]["Col1"].ToString();
                    iwParagraph2.AppendText(str3).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph3 = ((WTextBody)table[num2, 3]).AddParagraph();
                    string str4 = this.dtLTCG_DeemedInc.Rows[index1]["Col2"].ToString();
                    iwParagraph3.AppendText(str4).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph4 = ((WTextBody)table[num2, 4]).AddParagraph();
                    string str5 = this.dtLTCG_DeemedInc.Rows[index1]["Col3"].ToString();
                    iwParagraph4.AppendText(str5).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph5 = ((WTextBody)table[num2, 5]).AddParagraph();
                    string str6 = this.dtLTCG_DeemedInc.Rows[index1]["Col4"].ToString();
                    iwParagraph5.AppendText(str6).ApplyCharacterFormat(characterformat);
                    IWParagraph iwParagraph6 = ((WTextBody)table[num2, 6]).AddParagraph();
                    string str7 = this.dtLTCG_DeemedInc.Rows[index1]["Col5"].ToString();
                    iwParagraph6.AppendText(str7).ApplyCharacterFormat(characterformat);
                }
            }
            int num4 = checked(this.sprDeduct9_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num4; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[69];
                if (index1 < checked(this.sprDeduct9_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 0]).AddParagraph();
                int num5 = checked(index1 + 1);
                string str1 = num5.ToString();
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 1]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 2]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
                string str2 = this.sprDeduct9_Sheet1.Cells[index1, 2].Text + " " + this.sprDeduct9_Sheet1.Cells[index1, 3].Text;
                ((WTextBody)table[index2, 3]).AddParagraph().AppendText(str2).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 4]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 5]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 6]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 7]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 8]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 9]).AddParagraph().AppendText(this.sprDeduct9_Sheet1.Cells[index1, 9].Text).ApplyCharacterFormat(characterformat);
            }
            int num7 = checked(this.sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num7; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[73];
                if (index1 < checked(this.sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 0]).AddParagraph();
                int num5 = checked(index1 + 1);
                string str1 = num5.ToString();
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph2 = ((WTextBody)table[index2, 1]).AddParagraph();
                string str2 = this.sprCGDeduction54D_Sheet1.Cells[index1, 0].Text;
                iwParagraph2.AppendText(str2).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph3 = ((WTextBody)table[index2, 2]).AddParagraph();
                string str3 = this.sprCGDeduction54D_Sheet1.Cells[index1, 1].Text;
                iwParagraph3.AppendText(str3).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph4 = ((WTextBody)table[index2, 3]).AddParagraph();
                string str4 = this.sprCGDeduction54D_Sheet1.Cells[index1, 2].Text;
                iwParagraph4.AppendText(str4).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph5 = ((WTextBody)table[index2, 4]).AddParagraph();
                string str5 = this.sprCGDeduction54D_Sheet1.Cells[index1, 3].Text;
                iwParagraph5.AppendText(str5).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph6 = ((WTextBody)table[index2, 5]).AddParagraph();
                string str6 = this.sprCGDeduction54D_Sheet1.Cells[index1, 5].Text;
                iwParagraph6.AppendText(str6).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph7 = ((WTextBody)table[index2, 6]).AddParagraph();
                string str7 = this.sprCGDeduction54D_Sheet1.Cells[index1, 6].Text;
                iwParagraph7.AppendText(str7).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph8 = ((WTextBody)table[index2, 7]).AddParagraph();
                string str8 = this.sprCGDeduction54D_Sheet1.Cells[index1, 7].Text;
                iwParagraph8.AppendText(str8).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph9 = ((WTextBody)table[index2, 8]).AddParagraph();
                string str9 = this.sprCGDeduction54D_Sheet1.Cells[index1, 4].Text;
                iwParagraph9.AppendText(str9).ApplyCharacterFormat(characterformat);
            }
            int num8 = checked(this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num8; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[75];
                if (index1 < checked(this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 0]).AddParagraph();
                int num5 = checked(index1 + 1);
                string str1 = num5.ToString();
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph2 = ((WTextBody)table[index2, 1]).AddParagraph();
                string str2 = this.sprCGDeduction54EC_Sheet1.Cells[index1, 0].Text;
                iwParagraph2.AppendText(str2).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph3 = ((WTextBody)table[index2, 2]).AddParagraph();
                string str3 = this.sprCGDeduction54EC_Sheet1.Cells[index1, 1].Text;
                iwParagraph3.AppendText(str3).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph4 = ((WTextBody)table[index2, 3]).AddParagraph();
                string str4 = this.sprCGDeduction54EC_Sheet1.Cells[index1, 2].Text;
                iwParagraph4.AppendText(str4).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph5 = ((WTextBody)table[index2, 4]).AddParagraph();
                string str5 = this.sprCGDeduction54EC_Sheet1.Cells[index1, 3].Text;
                iwParagraph5.AppendText(str5).ApplyCharacterFormat(characterformat);
            }
            int num9 = checked(this.sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num9; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[76];
                if (index1 < checked(this.sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 0]).AddParagraph();
                int num5 = checked(index1 + 1);
                string str1 = num5.ToString();
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 1]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 2]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 3]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 4]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 5]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 6]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 7]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 8]).AddParagraph().AppendText(this.sprCGDeduction54G_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
            }
            int num10 = checked(this.sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num10; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[77];
                if (index1 < checked(this.sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 0]).AddParagraph();
                int num5 = checked(index1 + 1);
                string str1 = num5.ToString();
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                string str2 = this.sprCGDeduction54GA_Sheet1.Cells[index1, 0].Text;
                ((WTextBody)table[index2, 1]).AddParagraph().AppendText(str2).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 2]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 3]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 4]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 5]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 6]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 7]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[index2, 8]).AddParagraph().AppendText(this.sprCGDeduction54GA_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
            }
            int num11 = checked(this.sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num11; ++index1)
            {
                int index2 = checked(index1 + 4);
                IWTable table = document.Sections[0].Tables[79];
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 4]).AddParagraph();
                string str1 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 2].Text;
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph2 = ((WTextBody)table[index2, 5]).AddParagraph();
                string str2 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 3].Text;
                iwParagraph2.AppendText(str2).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph3 = ((WTextBody)table[index2, 6]).AddParagraph();
                string str3 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 4].Text;
                iwParagraph3.AppendText(str3).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph4 = ((WTextBody)table[index2, 7]).AddParagraph();
                string str4 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 5].Text;
                iwParagraph4.AppendText(str4).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph5 = ((WTextBody)table[index2, 8]).AddParagraph();
                string str5 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 6].Text;
                iwParagraph5.AppendText(str5).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph6 = ((WTextBody)table[index2, 9]).AddParagraph();
                string str6 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 7].Text;
                iwParagraph6.AppendText(str6).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph7 = ((WTextBody)table[index2, 10]).AddParagraph();
                string str7 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 8].Text;
                iwParagraph7.AppendText(str7).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph8 = ((WTextBody)table[index2, 11]).AddParagraph();
                string str8 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 9].Text;
                iwParagraph8.AppendText(str8).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph9 = ((WTextBody)table[index2, 12]).AddParagraph();
                string str9 = this.sprCGSetOffLOsses_Sheet1.Cells[index1, 10].Text;
                iwParagraph9.AppendText(str9).ApplyCharacterFormat(characterformat);
            }
            int num12 = checked(this.sprSetOffCY_Sheet1.NonEmptyRowCount - 1);
            for (int index1 = 0; index1 <= num12; ++index1)
            {
                int index2 = checked(index1 + 2);
                IWTable table = document.Sections[0].Tables[81];
                IWParagraph iwParagraph1 = ((WTextBody)table[index2, 2]).AddParagraph();
                string str1 = this.sprSetOffCY_Sheet1.Cells[index1, 1].Text;
                iwParagraph1.AppendText(str1).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph2 = ((WTextBody)table[index2, 3]).AddParagraph();
                string str2 = this.sprSetOffCY_Sheet1.Cells[index1, 2].Text;
                iwParagraph2.AppendText(str2).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph3 = ((WTextBody)table[index2, 4]).AddParagraph();
                string str3 = this.sprSetOffCY_Sheet1.Cells[index1, 3].Text;
                iwParagraph3.AppendText(str3).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph4 = ((WTextBody)table[index2, 5]).AddParagraph();
                string str4 = this.sprSetOffCY_Sheet1.Cells[index1, 4].Text;
                iwParagraph4.AppendText(str4).ApplyCharacterFormat(characterformat);
                IWParagraph iwParagraph5 = ((WTextBody)table[index2, 6]).AddParagraph();
                string str5 = this.sprSetOffCY_Sheet1.Cells[index1, 5].Text;
                iwParagraph5.AppendText(str5).ApplyCharacterFormat(characterformat);
            }
            if (Operators.CompareString(this.sprLTCG_Sheet1.Cells[94, 4].Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(this.sprLTCG_Sheet1.Cells[94, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(this.sprLTCG_Sheet1.Cells[94, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNotApp");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGA1ai");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aii");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aiii");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bi");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bii");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biia");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biii");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biv");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(this.sprSTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2a");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2ai");
            bookmarkNavigator.InsertText(Conversions.ToString(this.dblSTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2aii");
            bookmarkNavigator.InsertText(Conversions.ToString(this.dblSTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2b");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2c");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi8AB");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biv");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3c");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3d");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3e");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4a");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4b");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aia");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aib");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aic");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aiii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bi");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biv");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aia");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aib");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aic");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aiii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bi");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biii");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biv");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6c");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6d");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6e");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6f");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6g");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7Total");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[54, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8b");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8c");
            bookmarkNavigator.InsertText(this.sprSTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9a");
            bookmarkNavigator.InsertText(this.txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9b");
            bookmarkNavigator.InsertText(this.txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA10");
            bookmarkNavigator.InsertText(this.txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1ai");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aii");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aiii");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bi");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bii");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biia");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biii");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biv");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(this.sprLTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(this.dblLTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(this.dblLTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi8AB");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biv");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3d");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3e");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4a");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi8AB");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biv");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5f");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aia");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aib");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aic");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aiii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi8AB");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biv");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8f");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[77, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aia");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[80, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aib");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[81, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aic");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[82, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[83, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aiii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[84, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi8AB");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[86, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[87, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[88, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biii");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biv");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9d");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[92, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[93, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10aTot");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[99, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11a");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[100, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11b");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[101, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11c");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[102, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12");
            bookmarkNavigator.InsertText(this.sprLTCG_Sheet1.Cells[103, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12a");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB13");
            bookmarkNavigator.InsertText(this.txtTotalLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGC");
            bookmarkNavigator.InsertText(this.txtTotalCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.MoveToBookmark("SchCGDed54D");
            bookmarkNavigator.InsertText(this.txtTotalDeduction54D.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54EE");
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            bookmarkNavigator.InsertText(this.txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54G");
            bookmarkNavigator.InsertText(this.txtTotalDeduction54G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54GA");
            bookmarkNavigator.InsertText(this.txtTotalDeduction54GA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDedtotG");
            bookmarkNavigator.InsertText(this.txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
