using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private void Applicability_PartBTIB1()
        {
            blnPartBTIB2 = false;
            if (ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
            {
                blnPartBTIB2 = true;
                txtT2STCG15Per.Text = txtTISTCG15Per.Text;
                txtT2STCG20Per.Text = txtTISTCG20Per.Text;
                txtT2STCG30Per.Text = txtTISTCG30Per.Text;
                txtT2STCGDTAA.Text = txtTISTCGDTAA.Text;
                txtT2STCGApp.Text = txtTISTCGApp.Text;
                txtT2LTCG10Per.Text = txtTILTCG10Per.Text;
                txtT2LTCG125Per.Text = txtTILTCG125Per.Text;
                txtT2LTCG20Per.Text = txtTILTCG20Per.Text;
                txtT2LTCGDTAA.Text = txtTILTCGDTAA.Text;
                txtT2OS.Text = Convert.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
                txtt2CurrentYearLoss.Text = txtCurrentYearLoss.Text;
                txtt2IncChargeableTaxSplRates.Text = txtSpecialRateIncome.Text;
                txtt2IncChrgbleMaxMarginalRates.Text = txtAggregateBTI17.Text;

                txtHPIncome.Text = Convert.ToString(0);
                txtProfitGains.Text = Convert.ToString(0);
                txtTISTCG15Per.Text = Convert.ToString(0);
                txtTISTCG20Per.Text = Convert.ToString(0);
                txtTISTCG30Per.Text = Convert.ToString(0);
                txtTISTCGDTAA.Text = Convert.ToString(0);
                txtTISTCGApp.Text = Convert.ToString(0);
                txtTILTCG10Per.Text = Convert.ToString(0);
                txtTILTCG125Per.Text = Convert.ToString(0);
                txtTILTCG20Per.Text = Convert.ToString(0);
                txtTILTCGDTAA.Text = Convert.ToString(0);
                txtIncomFromOtherSources.Text = Convert.ToString(0);
                txtCurrentYearLoss.Text = Convert.ToString(0);
                txtSpecialRateIncome.Text = Convert.ToString(0);
                txtAnonymousDonations.Text = Convert.ToString(0);
                txtIncCharge115BBI.Text = Convert.ToString(0);
                txtAggregateBTI17.Text = Convert.ToString(0);
            }
            else
            {
                txtBt2IncomeFromHP.Text = Convert.ToString(0);
                txtt2ProfBusGain.Text = Convert.ToString(0);
                txtT2STCG15Per.Text = Convert.ToString(0);
                txtT2STCG20Per.Text = Convert.ToString(0);
                txtT2STCG30Per.Text = Convert.ToString(0);
                txtT2STCGDTAA.Text = Convert.ToString(0);
                txtT2STCGApp.Text = Convert.ToString(0);
                txtT2LTCG10Per.Text = Convert.ToString(0);
                txtT2LTCG125Per.Text = Convert.ToString(0);
                txtT2LTCG20Per.Text = Convert.ToString(0);
                txtT2LTCGDTAA.Text = Convert.ToString(0);
                txtT2OS.Text = Convert.ToString(0);
                txtt2CurrentYearLoss.Text = Convert.ToString(0);
                txtt2IncChargeableTaxSplRates.Text = Convert.ToString(0);
                txtt2IncChrgbleMaxMarginalRates.Text = Convert.ToString(0);
            }
        }

        private void ListExemptionClaimed(string strSection)
        {
            cboSecExemptionClaimed.Items.Clear();
            switch (strSection ?? "")
            {
                case "139-4A":
                    {
                        cboSecExemptionClaimed.Items.Add("11:Section 11");
                        break;
                    }

                case "139-4B":
                    {
                        cboSecExemptionClaimed.Items.Add("13A:Section 13A");
                        cboSecExemptionClaimed.Items.Add("13B:Section 13B");
                        break;
                    }

                case "139-4C":
                    {
                        cboSecExemptionClaimed.Items.Add("21:Section(10(21))");
                        cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)");
                        cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)");
                        cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)");
                        cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)");
                        cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)");
                        cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)");
                        cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)");
                        cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)");
                        cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)");
                        cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)");
                        cboSecExemptionClaimed.Items.Add("24:Section(10(24))");
                        cboSecExemptionClaimed.Items.Add("26:Section(10(46))");
                        cboSecExemptionClaimed.Items.Add("47:Section(10(47))");
                        cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)");
                        cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)");
                        cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)");
                        cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)");
                        cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)");
                        break;
                    }

                case "139-4D":
                    {
                        cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)");
                        break;
                    }
            }
        }

        private void WordHP(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, 
            ref Syncfusion.DocIO.DLS.WordDocument document, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformatnonbold)
        {
            int i;
            int j = 0;
            int k = 0;
            var strValue = Convert.ToString(0);
            var loopTo = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (i = 1; i <= loopTo; i++)
            {
                if ((sprHouseProperty_Sheet1.Cells[0, i].Text ?? "") != "")
                {
                    j = k;
                    strValue = Convert.ToString(0);

                    Syncfusion.DocIO.DLS.IWTable tableElem = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[54];

                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("Property " + i.ToString()).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterformat);
                    if (Conversions.ToBoolean(sprHouseProperty_Sheet1.Cells[4, i].Text))
                    {
                        ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                        ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                        ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    }

                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    {
                        int loopTo1 = checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                        for (int n = 0; n <= loopTo1; n++)
                        {
                            if (Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[n, 0].Text) == i)
                            {
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[n, 1].Text).ApplyCharacterFormat(characterformat);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[n, 2].Text).ApplyCharacterFormat(characterformat);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[n, 3].Text).ApplyCharacterFormat(characterformat);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[n, 4].Text).ApplyCharacterFormat(characterformat);
                                strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                                tableElem.AddRow(true, true);
                            }
                        }
                    }

                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("if let out").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    {
                        int loopTo2 = checked(sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int n = 0; n <= loopTo2; n++)
                        {
                            if (Conversion.Val(sprTenantDetails_Sheet1.Cells[n, 0].Text) == i)
                            {
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[n, 1].Text).ApplyCharacterFormat(characterformat);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                                ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[n, 2].Text).ApplyCharacterFormat(characterformat);
                                strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                                tableElem.AddRow(true, true);
                            }
                        }
                    }

                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("I. Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 2]).AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterformat);
                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 0]).AddParagraph().AppendText("K. Income from house property(I-J)").ApplyCharacterFormat(characterformatnonbold);
                    ((Syncfusion.DocIO.DLS.WTextBody)tableElem[(int)Math.Round(j + Conversion.Val(strValue)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterformat);

                    strValue = Convert.ToString(Conversion.Val(strValue) + 1);
                    tableElem.AddRow(true, true);

                    k = Convert.ToInt32(strValue);
                }
            }

            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(txtArrearRent25B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }

        private void picValidateJson_Click(object sender, EventArgs e)
        {

            JsonValidationSW sw = new JsonValidationSW();
            sw.ITRSelection("7", "");
        }

        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                var dlgCopy = new System.Windows.Forms.OpenFileDialog();
                {
                    dlgCopy.DefaultExt = ".json";
                    dlgCopy.Filter = "json File (*.json)|*.json";
                }

                if (dlgCopy.ShowDialog() == System.Windows.Forms.DialogResult.Cancel)
                {
                    return;
                }

                ClearForm();
                ImportFromJSon(dlgCopy.FileName);
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                Cursor = System.Windows.Forms.Cursors.Default;
                btnSaveToComputation.Visible = true;
            }
            catch (Exception)
            {
                string strProcName = "frmITR7 - PicImportXML_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }
    }
}
