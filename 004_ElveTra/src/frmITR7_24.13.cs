/*
 * Turns the form's house-property spreadsheets into rows of a Word table, and loads an ITR-7 JSON
 * return back into the form. WordHP reads sprHouseProperty_Sheet1 one column at a time, with one
 * column per property. For each property it appends address, co-ownership, tenant and income rows
 * to table 54 of the document's first section, pulling matching rows from the co-owner and tenant
 * sheets by property number, and then fills two bookmarks from text boxes. ImportFromJSon
 * deserializes a file with Newtonsoft.Json, stops with an error if the ITR7 section is absent, and
 * hands that section to a fixed sequence of schedule importers, some of which run only when their
 * schedule is present. The validate button passes the form number "7" to a JSON validation helper.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Writes one block of rows per property into table 54 of the first section; the four ref
        /// parameters are only read here, with characterformat used for values and "Property n"
        /// headings and characterformatnonbold for field labels. Each write goes to row o + n,
        /// where o is the block's starting row and n the offset inside it, so every write lands in
        /// the row most recently made available by AddRow.
        /// </summary>
        private void WordHP(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document, ref WCharacterFormat characterformatnonbold)
        {
            // p is the spreadsheet column and starts at 1, so column 0 is never read, and the
            // property number written into the document and matched against the co-owner and
            // tenant sheets equals the column index.
            int p;
            // o holds the first table row of the current property's block and is taken from k when
            // the block starts; k carries the value left by the previous property.
            int o = 0;
            int k = 0;
            // n is the row offset kept as numeric text; every use parses it with Conversion.Val
            // and every step stores Val(n) + 1 back as text, so "0" becomes "1", then "2", and so
            // on.
            string n = Convert.ToString(0);
            {
                // The upper bound is the last non-empty column; with 4 non-empty columns m is 3
                // and the properties are columns 1 to 3.
                int m = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
                p = 1;
                for (; p <= m; p += 1)
                {
                    // A column counts as a property only when its row-0 cell, the address, has
                    // text; a null Text is treated as empty, so blank columns produce no rows and
                    // leave k unchanged.
                    if ((sprHouseProperty_Sheet1.Cells[0, p].Text ?? "") != ("" ?? ""))
                    {
                        // Each block restarts its offset at 0 from row k, and the "Property p"
                        // heading is written into the row already present at that index.
                        o = k;
                        n = Convert.ToString(0);
                        // The table is found by position, so section 0 of the template must hold
                        // at least 55 tables and the 55th must be the one laid out for these rows,
                        // or the indexing fails.
                        var l = (WTable)document.Sections[0].Tables[54];
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("Property " + p).ApplyCharacterFormat(characterformat);
                        // Advancing n and then calling AddRow keeps the two in step: AddRow(true,
                        // true) appends a row with the previous row's cell layout, and the next
                        // writes go into that new row at o + n.
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, p].Text + "," + sprHouseProperty_Sheet1.Cells[3, p].Text).ApplyCharacterFormat(characterformat);
                        // The cell text goes through Visual Basic conversion, so "True"/"False" or
                        // numeric text is accepted and other text raises an exception; both
                        // branches write the same label and differ only in Yes or No.
                        if (Conversions.ToBoolean(sprHouseProperty_Sheet1.Cells[4, p].Text))
                        {
                            ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                        }
                        else
                        {
                            ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                        }
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        // The whole co-owner sheet is scanned for every property; its column 0
                        // holds the number of the property each co-owner belongs to.
                        int s = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1;
                        for (int q = 0; q <= s; q += 1)
                        {
                            if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[q, 0].Text) == p)
                            {
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[q, 1].Text).ApplyCharacterFormat(characterformat);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[q, 2].Text).ApplyCharacterFormat(characterformat);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[q, 3].Text).ApplyCharacterFormat(characterformat);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[q, 4].Text).ApplyCharacterFormat(characterformat);
                                n = Convert.ToString(Conversion.Val(n) + 1);
                                l.AddRow(true, true);
                            }
                        }

                        // Advancing again past the open row left by the co-owner loop leaves one
                        // blank row between the co-owner list and the "if let out" line.
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("if let out").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        // Tenants are matched the same way as co-owners, but no separator row is
                        // added afterwards, so line A below goes into the row left open after the
                        // last tenant, or after the "if let out" row when there are no tenants.
                        int r = sprTenantDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= r; j += 1)
                        {
                            // Each matching tenant gets one row holding two label/value pairs, for
                            // name and PAN.
                            if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == p)
                            {
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                                ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                                n = Convert.ToString(Conversion.Val(n) + 1);
                                l.AddRow(true, true);
                            }
                        }

                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, p].Text).ApplyCharacterFormat(characterformat);
                        // Rows 9 to 19 of the property column feed the labelled lines A to K, two
                        // per table row except for K; rows 7 and 8 of the sheet are not read in
                        // this method.
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("I. Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, p].Text).ApplyCharacterFormat(characterformat);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 2]).AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, p].Text).ApplyCharacterFormat(characterformat);
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 0]).AddParagraph().AppendText("K. Income from house property(I-J)").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)l[(int)Math.Round(o + Conversion.Val(n)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, p].Text).ApplyCharacterFormat(characterformat);
                        // A last row is appended after line K, so every block ends with an empty
                        // row at offset n.
                        n = Convert.ToString(Conversion.Val(n) + 1);
                        l.AddRow(true, true);
                        // k takes the offset n, and the next non-empty column starts its block at
                        // o = k.
                        k = Convert.ToInt32(n);
                    }
                }
            }

            // The two bookmarks are filled after the loop whether or not any property was written;
            // InsertText places each text box's contents at its bookmark with characterformat
            // applied.
            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(txtArrearRent25B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }

        /// <summary>
        /// Starts JSON validation for form "7", passing an empty string as the second argument.
        /// </summary>
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            JsonValidationSW json = new JsonValidationSW();
            json.ITRSelection("7", "");
        }

        /// <summary>
        /// Loads an ITR-7 return from a JSON file into the form's controls and grids, one schedule
        /// at a time.
        /// </summary>
        private void ImportFromJSon(string FileName)
        {
            ITR7_24MainJson root = new ITR7_24MainJson();
            // The whole file is read into memory and deserialized, and the result replaces the
            // object created on the line above.
            root = Newtonsoft.Json.JsonConvert.DeserializeObject<ITR7_24MainJson>(System.IO.File.ReadAllText(FileName));
            // A file whose ITR object has no ITR7 member is rejected before any importer runs, so
            // JSON for another form leaves the form's data unchanged.
            if (Information.IsNothing(root.ITR.ITR7))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-7 Json file.");
                return;
            }

            // The return-type combo's change handler is detached before the importers run, so
            // setting that combo during import does not call cboReturnType_SelectedIndexChanged.
            cboReturnType.SelectedIndexChanged -= new System.EventHandler(cboReturnType_SelectedIndexChanged);

            // Every importer follows the same pattern: ITR7 is copied to a local, passed by ref,
            // and written back to root.ITR. If an importer assigns a new object to its parameter,
            // later importers receive that object. The call order runs in a fixed sequence from
            // the part A general schedules through verification.
            var tempVar = root.ITR;
            var tempVar2 = tempVar.ITR7;
            ImportSchedulePartA_GEN1(ref tempVar2);
            tempVar.ITR7 = tempVar2;
            var tempVar3 = root.ITR;
            var tempVar4 = tempVar3.ITR7;
            ImportSchedulePartA_Gen2(ref tempVar4);
            tempVar3.ITR7 = tempVar4;
            var tempVar5 = root.ITR;
            var tempVar6 = tempVar5.ITR7;
            ImportSchedule_I_J_K(ref tempVar6);
            tempVar5.ITR7 = tempVar6;
            var tempVar7 = root.ITR;
            var tempVar8 = tempVar7.ITR7;
            ImportSchedule_LA_ET_VC(ref tempVar8);
            tempVar7.ITR7 = tempVar8;
            var tempVar9 = root.ITR;
            var tempVar10 = tempVar9.ITR7;
            ImportSchedule_AI_ER_EC(ref tempVar10);
            tempVar9.ITR7 = tempVar10;
            var tempVar11 = root.ITR;
            var tempVar12 = tempVar11.ITR7;
            ImportScheduleIE_1_2_3_4(ref tempVar12);
            tempVar11.ITR7 = tempVar12;
            var tempVar13 = root.ITR;
            var tempVar14 = tempVar13.ITR7;
            ImportScheduleHP(ref tempVar14);
            tempVar13.ITR7 = tempVar14;
            var tempVar15 = root.ITR;
            var tempVar16 = tempVar15.ITR7;
            ImportScheduleCG(ref tempVar16);
            tempVar15.ITR7 = tempVar16;

            var tempVar19 = root.ITR;
            var tempVar20 = tempVar19.ITR7;
            ImportScheduleA(ref tempVar20);
            tempVar19.ITR7 = tempVar20;
            // Schedule R is imported only when the JSON has ITRScheduleR; the check reads
            // root.ITR.ITR7 after the importers above have run and written back.
            if (!Information.IsNothing(root.ITR.ITR7.ITRScheduleR))
            {
                var tempVar21 = root.ITR;
                var tempVar22 = tempVar21.ITR7;
                ImportScheduleR(ref tempVar22);
                tempVar21.ITR7 = tempVar22;
            }

            var tempVar23 = root.ITR;
            var tempVar24 = tempVar23.ITR7;
            ImportScheduleVDA(ref tempVar24);
            tempVar23.ITR7 = tempVar24;
            var tempVar25 = root.ITR;
            var tempVar26 = tempVar25.ITR7;
            ImportScheduleOS(ref tempVar26);
            tempVar25.ITR7 = tempVar26;
            var tempVar27 = root.ITR;
            var tempVar28 = tempVar27.ITR7;
            ImportScheduleOA(ref tempVar28);
            tempVar27.ITR7 = tempVar28;
            var tempVar29 = root.ITR;
            var tempVar30 = tempVar29.ITR7;
            ImportPatA_BS(ref tempVar30);
            tempVar29.ITR7 = tempVar30;
            var tempVar31 = root.ITR;
            var tempVar32 = tempVar31.ITR7;
            ImportScheduleBP(ref tempVar32);
            tempVar31.ITR7 = tempVar32;
            var tempVar33 = root.ITR;
            var tempVar34 = tempVar33.ITR7;
            ImportScheduleSI(ref tempVar34);
            tempVar33.ITR7 = tempVar34;
            var tempVar35 = root.ITR;
            var tempVar36 = tempVar35.ITR7;
            ImportSchedulePTI(ref tempVar36);
            tempVar35.ITR7 = tempVar36;
            var tempVar37 = root.ITR;
            var tempVar38 = tempVar37.ITR7;
            ImportSchedule115TD(ref tempVar38);
            tempVar37.ITR7 = tempVar38;
            // Schedule 115BBI, like schedule R and CYLA, is optional and is skipped when null.
            if (!Information.IsNothing(root.ITR.ITR7.Schedule115BBI))
            {
                var tempVar39 = root.ITR;
                var tempVar40 = tempVar39.ITR7;
                ImportSchedule115BBI(ref tempVar40);
                tempVar39.ITR7 = tempVar40;
            }
            var tempVar41 = root.ITR;
            var tempVar42 = tempVar41.ITR7;
            ImportScheduleFSI(ref tempVar42);
            tempVar41.ITR7 = tempVar42;
            var tempVar43 = root.ITR;
            var tempVar44 = tempVar43.ITR7;
            ImportSchedule_TR1_FA(ref tempVar44);
            tempVar43.ITR7 = tempVar44;
            var tempVar45 = root.ITR;
            var tempVar46 = tempVar45.ITR7;
            ImportScheduleSH(ref tempVar46);
            tempVar45.ITR7 = tempVar46;
            var tempVar47 = root.ITR;
            var tempVar48 = tempVar47.ITR7;
            ImportScheduleBTI_BTII(ref tempVar48);
            tempVar47.ITR7 = tempVar48;
            var tempVar49 = root.ITR;
            var tempVar50 = tempVar49.ITR7;
            ImportSchedule_IT_TDS2_TDS3_TCS(ref tempVar50);
            tempVar49.ITR7 = tempVar50;
            var tempVar51 = root.ITR;
            var tempVar52 = tempVar51.ITR7;
            ImportVerification(ref tempVar52);
            tempVar51.ITR7 = tempVar52;

            // CYLA is the final step, after verification, and runs only when ScheduleCYLA is
            // present.
            if (!Information.IsNothing(root.ITR.ITR7.ScheduleCYLA))
            {
                var tempVar53 = root.ITR;
                var tempVar54 = tempVar53.ITR7;
                ImportScheduleCYLA(ref tempVar54);
                tempVar53.ITR7 = tempVar54;
            }
        }
    }
}
