using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        private void WordCG(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            double dblTotalCG1;
            double dblTotalCG10b;

            //Capital Gain
            #region "Section B1 Table"
            if ((dtSTCG_Land.Rows.Count > 0))
            {
                for (i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
                {
                    j = i + 1;
                    var _with28 = document.Sections[0].Tables[59];
                    if (i < dtSTCG_Land.Rows.Count - 1)
                    {
                        _with28.AddRow(true, true);
                    }

                    var _with29 = ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 0]);
                    var _with30 = _with29.AddParagraph();
                    _with30.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 1]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 2]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 3]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 4]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 5]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 6]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 7]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 8]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with28[j, 9]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
                }

            }
            #endregion

            #region "Section B2 Table"
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                for (i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
                {
                    j = i + 2;
                    var _with31 = document.Sections[0].Tables[61];
                    if (i < dtSTCG_DeemedCG.Rows.Count - 1)
                    {
                        _with31.AddRow(true, true);
                    }

                    var _with32 = ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 3]);
                    var _with33 = _with32.AddParagraph();
                    _with33.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 4]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 5]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 6]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 7]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with31[j, 8]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                }

            }
            #endregion

            #region "Section B7 Table"
            if ((dtLTCG_Land.Rows.Count > 0))
            {
                for (i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
                {
                    j = i + 1;
                    var _with34 = document.Sections[0].Tables[65];
                    if (i < dtLTCG_Land.Rows.Count - 1)
                    {
                        _with34.AddRow(true, true);
                    }

                    var _with35 = ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 0]);
                    var _with36 = _with35.AddParagraph();
                    _with36.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 1]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 2]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 3]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 4]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 5]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 6]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 7]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 8]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with34[j, 9]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
                }

            }
            #endregion

            #region "Section B8 Table"
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
                for (i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
                {
                    j = i + 1;
                    var _with37 = document.Sections[0].Tables[67];
                    if (i < dtLTCG_DeemedInc.Rows.Count - 1)
                    {
                        _with37.AddRow(true, true);
                    }

                    var _with38 = ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 1]);
                    var _with39 = _with38.AddParagraph();
                    _with39.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 2]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 3]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 4]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 5]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)_with37[j, 6]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                }

            }
            #endregion

            #region "Section B9 Table"
            for (i = 0; i <= sprDeduct9_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with40 = document.Sections[0].Tables[69];
                if (i < sprDeduct9_Sheet1.NonEmptyRowCount - 1)
                {
                    _with40.AddRow(true, true);
                }

                var _with41 = ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 0]);
                var _with42 = _with41.AddParagraph();
                _with42.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 1]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 2]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 3]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 2].Text + " " + sprDeduct9_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 4]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 5]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 6]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 7]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 8]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with40[j, 9]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region "Section B10 Table"
            for (i = 0; i <= sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with43 = document.Sections[0].Tables[73];
                if (i < sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1)
                {
                    _with43.AddRow(true, true);
                }

                var _with44 = ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 0]);
                var _with45 = _with44.AddParagraph();
                _with45.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 1]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 2]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 3]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 4]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 5]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 6]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 7]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with43[j, 8]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region "Section B11 Table"
            for (i = 0; i <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with46 = document.Sections[0].Tables[75];
                if (i < sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1)
                {
                    _with46.AddRow(true, true);
                }

                var _with47 = ((Syncfusion.DocIO.DLS.WTextBody)_with46[j, 0]);
                var _with48 = _with47.AddParagraph();
                _with48.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with46[j, 1]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with46[j, 2]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with46[j, 3]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with46[j, 4]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);

            }

            #endregion

            #region "Section B13 Table"
            for (i = 0; i <= sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with49 = document.Sections[0].Tables[76];
                if (i < sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1)
                {
                    _with49.AddRow(true, true);
                }

                var _with50 = ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 0]);
                var _with51 = _with50.AddParagraph();
                _with51.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 1]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 2]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 3]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 4]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 5]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 6]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 7]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with49[j, 8]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region "Section B14 Table"
            for (i = 0; i <= sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with52 = document.Sections[0].Tables[77];
                if (i < sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1)
                {
                    _with52.AddRow(true, true);
                }

                var _with53 = ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 0]);
                var _with54 = _with53.AddParagraph();
                _with54.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 1]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 2]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 3]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 4]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 5]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 6]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 7]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with52[j, 8]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region "Section C Table"
            for (i = 0; i <= sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 4;
                var _with55 = document.Sections[0].Tables[79];
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 4]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 5]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 6]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 7]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 8]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 9]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 10]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 11]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with55[j, 12]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region "Section D Table"
            for (i = 0; i <= sprSetOffCY_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                var _with56 = document.Sections[0].Tables[81];
                ((Syncfusion.DocIO.DLS.WTextBody)_with56[j, 2]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with56[j, 3]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with56[j, 4]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with56[j, 5]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)_with56[j, 6]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region "BookMark - Section B"
            //Section B1d - Applicability of Tax under DTAA
            if (sprLTCG_Sheet1.Cells[94, 4].Text == "Yes")
            {
                var _with57 = bookmarkNavigator;
                _with57.MoveToBookmark("SchCGB10aYes");
                _with57.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (sprLTCG_Sheet1.Cells[94, 4].Text == "No")
            {
                var _with58 = bookmarkNavigator;
                _with58.MoveToBookmark("SchCGB10aNo");
                _with58.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (sprLTCG_Sheet1.Cells[94, 4].Text == "NA")
            {
                var _with59 = bookmarkNavigator;
                _with59.MoveToBookmark("SchCGB10aNotApp");
                _with59.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            //Section B1a - Short-Term
            var _with60 = bookmarkNavigator;
            _with60.MoveToBookmark("SchCGA1ai");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1aii");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1aiii");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1bi");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1bii");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1biia");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1biii");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1biv");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1c");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1d");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA1e");
            _with60.InsertText(sprSTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B2
            _with60.MoveToBookmark("SchCGA2a");
            _with60.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA2ai");
            _with60.InsertText(Conversions.ToString(dblSTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA2aii");
            _with60.InsertText(Conversions.ToString(dblSTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA2b");
            _with60.InsertText(sprSTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA2c");
            _with60.InsertText(sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B3
            _with60.MoveToBookmark("SchCGA3");
            _with60.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3a");
            _with60.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bi8AB");
            _with60.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bi");
            _with60.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3biii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3biv");
            _with60.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3c");
            _with60.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3d");
            _with60.InsertText(sprSTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3e");
            _with60.InsertText(sprSTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA31");
            _with60.InsertText(sprSTCG_Sheet1.Cells[4, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3a1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bi8AB1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[7, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bi1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[8, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3bii1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[9, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3biii1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[10, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3biv1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[11, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3c1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[12, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3d1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[13, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA3e1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[14, 5].Text).ApplyCharacterFormat(characterformat);
            dblTotalCG1 = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Text) + Conversion.Val(sprSTCG_Sheet1.Cells[14, 5].Text);
            _with60.MoveToBookmark("SchCGA3eTot");
            _with60.InsertText(dblTotalCG1.ToString()).ApplyCharacterFormat(characterformat);

            //Section B4
            _with60.MoveToBookmark("SchCGA4a");
            _with60.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA4aBefore");
            _with60.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA4aAfter");
            _with60.InsertText(sprSTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA4b");
            _with60.InsertText(sprSTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B5 
            _with60.MoveToBookmark("SchCGA5aia");
            _with60.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5aib");
            _with60.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5aic");
            _with60.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5aii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5aiii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("ST5bReduction");
            _with60.InsertText(sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5bi");
            _with60.InsertText(sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5bii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5biii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5biv");
            _with60.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5c");
            _with60.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5d");
            _with60.InsertText(sprSTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA5e");
            _with60.InsertText(sprSTCG_Sheet1.Cells[35, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B6
            _with60.MoveToBookmark("SchCGA6aia");
            _with60.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6aib");
            _with60.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6aic");
            _with60.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6aii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6aiii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6bi");
            _with60.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6bii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6biii");
            _with60.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6biv");
            _with60.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6c");
            _with60.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6d");
            _with60.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6e");
            _with60.InsertText(sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6f");
            _with60.InsertText(sprSTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA6g");
            _with60.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B7
            _with60.MoveToBookmark("SchCGA7Total");
            _with60.InsertText(sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA7b");
            _with60.InsertText(sprSTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA7");
            _with60.InsertText(sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B8
            _with60.MoveToBookmark("SchCGA8");
            _with60.InsertText(sprSTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA8a");
            _with60.InsertText(sprSTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA8a1");
            _with60.InsertText(sprSTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA8b");
            _with60.InsertText(sprSTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGA8c");
            _with60.InsertText(sprSTCG_Sheet1.Cells[63, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B9a
            _with60.MoveToBookmark("SchCGA9a");
            _with60.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);

            //Section B9b
            _with60.MoveToBookmark("SchCGA9b");
            _with60.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);

            //Section B10
            _with60.MoveToBookmark("SchCGA10");
            _with60.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);

            // Section B1aa - Addtion Details
            _with60.MoveToBookmark("STAA");
            _with60.InsertText(sprSTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("STAA20");
            _with60.InsertText(sprSTCG_Sheet1.Cells[66, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("STAA30");
            _with60.InsertText(sprSTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("STAApp");
            _with60.InsertText(sprSTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);
            #endregion

            #region "BookMark - Section B7"
            //Section B7 - Long Term
            _with60.MoveToBookmark("SchCGB1ai");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1aii");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1aiii");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1bi");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1biiwo");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1bii");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1biia");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1biii");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1biv");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1c");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1d");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB1e");
            _with60.InsertText(sprLTCGLand_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2a");
            _with60.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2a");
            _with60.InsertText(Conversions.ToString(dblLTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2a");
            _with60.InsertText(Conversions.ToString(dblLTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2b");
            _with60.InsertText(sprLTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2d");
            _with60.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2e");
            _with60.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2a1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2b1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2c1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[3, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2d1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[4, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB2e1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3a");
            _with60.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3bi8AB");
            _with60.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3bi");
            _with60.InsertText(sprLTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3bii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3biii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3biv");
            _with60.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB3c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4a");
            _with60.InsertText(sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4a1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bi8AB");
            _with60.InsertText(sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bi8AB1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGBWithIndex");
            _with60.InsertText(sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bi");
            _with60.InsertText(sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bi1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[22, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGBImpWithIndex");
            _with60.InsertText(sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[24, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4biii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4biii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[25, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4biv");
            _with60.InsertText(sprLTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4biv1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[26, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4bvaTotal");
            _with60.InsertText(sprLTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4c1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[28, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4ca");
            _with60.InsertText(sprLTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4d");
            _with60.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4e");
            _with60.InsertText(sprLTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB4f");
            _with60.InsertText(sprLTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB5f");
            _with60.InsertText(sprLTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LT112A");
            _with60.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LT112A1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTB6");
            _with60.InsertText(sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTB61");
            _with60.InsertText(sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTB62");
            _with60.InsertText(sprLTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTB63");
            _with60.InsertText(sprLTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B7a
            _with60.MoveToBookmark("SchCGB7aia");
            _with60.InsertText(sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aib");
            _with60.InsertText(sprLTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aic");
            _with60.InsertText(sprLTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[63, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aiii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[64, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bi8AB");
            _with60.InsertText(sprLTCG_Sheet1.Cells[66, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bi");
            _with60.InsertText(sprLTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7biii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[69, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7biv");
            _with60.InsertText(sprLTCG_Sheet1.Cells[70, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aia1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[60, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aib1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[61, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aic1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[62, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[63, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7aiii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[64, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bi8AB1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[66, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bi1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[67, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7bii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[68, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7biii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[69, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7biv1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[70, 5].Text).ApplyCharacterFormat(characterformat);

            //Section B7c
            _with60.MoveToBookmark("SchCGB7c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[71, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7c1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[72, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7c2");
            _with60.InsertText(sprLTCG_Sheet1.Cells[73, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB7c3");
            _with60.InsertText(sprLTCG_Sheet1.Cells[74, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B8f
            _with60.MoveToBookmark("SchCGB8f");
            _with60.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB8f1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB8f2");
            _with60.InsertText(sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B9
            _with60.MoveToBookmark("SchCGB9aia");
            _with60.InsertText(sprLTCG_Sheet1.Cells[94, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aib");
            _with60.InsertText(sprLTCG_Sheet1.Cells[95, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aic");
            _with60.InsertText(sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aiii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bi8AB");
            _with60.InsertText(sprLTCG_Sheet1.Cells[100, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bi");
            _with60.InsertText(sprLTCG_Sheet1.Cells[101, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[102, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9biii");
            _with60.InsertText(sprLTCG_Sheet1.Cells[103, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9biv");
            _with60.InsertText(sprLTCG_Sheet1.Cells[104, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[105, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9d");
            _with60.InsertText(sprLTCG_Sheet1.Cells[106, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9e");
            _with60.InsertText(sprLTCG_Sheet1.Cells[107, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9e1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[108, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9e2");
            _with60.InsertText(sprLTCG_Sheet1.Cells[109, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aia1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[94, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aib1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[95, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aic1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[96, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[97, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9aiii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[98, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bi8AB1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[100, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bi1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[101, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9bii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[102, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9biii1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[103, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9biv1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[104, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9c1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[105, 5].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB9d1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[106, 5].Text).ApplyCharacterFormat(characterformat);

            //Section B10a
            _with60.MoveToBookmark("SchCGB10YesNo");
            _with60.InsertText(sprLTCG_Sheet1.Cells[110, 4].Text).ApplyCharacterFormat(characterformat);

            //Section B10b
            dblTotalCG10b = Conversion.Val(sprLTCG_Sheet1.Cells[111, 4].Text) + Conversion.Val(sprLTCG_Sheet1.Cells[111, 5].Text);
            _with60.MoveToBookmark("SchCGB10aTot");
            _with60.InsertText(dblTotalCG10b.ToString()).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB10bAmt");
            _with60.InsertText(sprLTCG_Sheet1.Cells[112, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB10bAmt1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[113, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB10bAmt2");
            _with60.InsertText(sprLTCG_Sheet1.Cells[114, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB10");
            _with60.InsertText(sprLTCG_Sheet1.Cells[118, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB101");
            _with60.InsertText(sprLTCG_Sheet1.Cells[119, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB102");
            _with60.InsertText(sprLTCG_Sheet1.Cells[120, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11");
            _with60.InsertText(sprLTCG_Sheet1.Cells[121, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11a");
            _with60.InsertText(sprLTCG_Sheet1.Cells[122, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11a1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[123, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11b");
            _with60.InsertText(sprLTCG_Sheet1.Cells[124, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11b1");
            _with60.InsertText(sprLTCG_Sheet1.Cells[125, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB11c");
            _with60.InsertText(sprLTCG_Sheet1.Cells[126, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB12");
            _with60.InsertText(sprLTCG_Sheet1.Cells[127, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB12a");
            _with60.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB12b");
            _with60.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGB13");
            _with60.InsertText(txtTotalLTCG.Text).ApplyCharacterFormat(characterformat);

            //Section B1C - Total Capital Gains
            _with60.MoveToBookmark("SchCGC");
            _with60.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);

            // Section B7K - Addtion Details
            _with60.MoveToBookmark("LTBA");
            _with60.InsertText(sprLTCG_Sheet1.Cells[128, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTBA125");
            _with60.InsertText(sprLTCG_Sheet1.Cells[129, 4].Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("LTBA10");
            _with60.InsertText(sprLTCG_Sheet1.Cells[130, 4].Text).ApplyCharacterFormat(characterformat);

            //BookMark - Section C
            //Section B1F
            _with60.MoveToBookmark("SchCGDed54B");
            _with60.MoveToBookmark("SchCGDed54D");
            _with60.InsertText(txtTotalDeduction54D.Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGDed54EE");
            _with60.MoveToBookmark("SchCGDed54EC");
            _with60.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGDed54G");
            _with60.InsertText(txtTotalDeduction54G.Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGDed54GA");
            _with60.InsertText(txtTotalDeduction54GA.Text).ApplyCharacterFormat(characterformat);
            _with60.MoveToBookmark("SchCGDedtotG");
            _with60.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);

            #endregion

        }

    }
}
