using System;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using ElveTra.My;
using BriteRex.API21;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;
using System.Net.Http;
using System.Security.Cryptography;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocIO.ReportEngine;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Data.Common;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocToPDFConverter;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Syncfusion.Pdf;
using System.IO.Compression;
using System.Security.Policy;
using OpenQA.Selenium.Interactions;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {

        private void WordSalary_HP(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document, ref WCharacterFormat characterformatnonbold)
        {

            int RowNo, iLoop, RowPlus = 0;
            string RowPlusString = "0";
            Syncfusion.DocIO.DLS.IWTable tableSal;


            if (sprSalary_Sheet1.NonEmptyRowCount > 0)
            {
                tableSal = document.Sections[0].Tables[5];

                for (iLoop = 0; iLoop <= sprSalary_Sheet1.NonEmptyRowCount -1; iLoop++)
                {
                    RowNo = RowPlus;
                    tableSal[RowNo,0].AddParagraph().AppendText("Salary" + (iLoop + 1).ToString()).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo+1,0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 1, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 0].Text).ApplyCharacterFormat(characterformat);
                    tableSal[RowNo + 1, 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 1, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 1].Text).ApplyCharacterFormat(characterformat);

                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 2, 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 2, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 14].Text).ApplyCharacterFormat(characterformat);
                    tableSal[RowNo + 2, 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 2, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 13].Text).ApplyCharacterFormat(characterformat);

                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 3, 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 3, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 15].Text).ApplyCharacterFormat(characterformat);
                    tableSal[RowNo + 3, 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 3, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 16].Text + " , " + sprSalary_Sheet1.Cells[iLoop, 17].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 4, 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 4, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 12].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 5, 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 5, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 2].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 6, 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 6, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 4].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 7, 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 7, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 6].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 8, 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 8, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 8].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 9, 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 9, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 10].Text).ApplyCharacterFormat(characterformat);
                    tableSal.AddRow(true, true);
                    tableSal[RowNo + 10, 0].AddParagraph().AppendText("Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year.)").ApplyCharacterFormat(characterformatnonbold);
                    tableSal[RowNo + 10, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[iLoop, 11].Text).ApplyCharacterFormat(characterformat);

                    tableSal.AddRow(true, true);



                    RowPlus = RowNo + 11;
                }
            }
            else
            {
                tableSal = document.Sections[0].Tables[5];
                tableSal[RowPlus, 0].AddParagraph().AppendText("Salary" + (RowPlus + 1).ToString()).ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 1, 0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 1, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal[RowPlus + 1, 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 1, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 2, 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 2, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal[RowPlus + 2, 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 2, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 3, 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 3, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal[RowPlus + 3, 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 3, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 4, 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 4, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 5, 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 5, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 6, 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 6, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 7, 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 7, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 8, 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 8, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                tableSal.AddRow(true, true);
                tableSal[RowPlus + 9, 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                tableSal[RowPlus + 9, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
            }


            for (iLoop = 0; iLoop <= sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; iLoop++)
            {
                RowNo = iLoop + 1;
                Syncfusion.DocIO.DLS.IWTable tableOthSal = document.Sections[0].Tables[7];
                if (iLoop < sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)
                {
                    tableOthSal.AddRow(true, true);
                }
                tableOthSal[RowNo, 0].AddParagraph().AppendText((iLoop+1).ToString()).ApplyCharacterFormat(characterformat);
                tableOthSal[RowNo, 1].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[iLoop, 0].Text).ApplyCharacterFormat(characterformat);
                tableOthSal[RowNo, 2].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[iLoop, 2].Text).ApplyCharacterFormat(characterformat);
                tableOthSal[RowNo, 3].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[iLoop, 1].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchSal3");
            bookmarkNavigator.InsertText(txtTotalOtherAllowance.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Ded89Aiia");
            bookmarkNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SalGrs");
            bookmarkNavigator.InsertText(txtTotalGrossSalary.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal4");
            bookmarkNavigator.InsertText(txtNetSalary.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5");
            bookmarkNavigator.InsertText(txtDeductionUS16.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5a");
            bookmarkNavigator.InsertText(txtSal16ia.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5b");
            bookmarkNavigator.InsertText(txtSal16ii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5c");
            bookmarkNavigator.InsertText(txtSal16iii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal6");
            bookmarkNavigator.InsertText(txtSalaryIncome.Text).ApplyCharacterFormat(characterformat);

            RowPlus = 0;
            RowNo = 0;
            RowPlusString = Conversion.Val(0).ToString();

            for (iLoop = 1; iLoop <= sprHouseProperty_Sheet1.NonEmptyColumnCount -1; iLoop++)
            {
                if (string.Compare(sprHouseProperty_Sheet1.Cells[0, iLoop].Text, "", false) != 0)
                {

                    RowPlus = RowPlus + RowNo;

                    RowPlusString = Conversion.Val(0).ToString();
                    Syncfusion.DocIO.DLS.IWTable tableHousePro = document.Sections[0].Tables[10];
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Property " + (iLoop).ToString()).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, iLoop].Text + "," + sprHouseProperty_Sheet1.Cells[3, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                    if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, iLoop].Value, "True", false))
                    {
                        tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    }
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);


                    for (int iLoop1 = 0; iLoop1 <= sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; iLoop1++)
                    {
                        if ((Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[iLoop1, 0].Text) == iLoop))
                        {
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iLoop1, 1].Text).ApplyCharacterFormat(characterformat);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iLoop1, 2].Text).ApplyCharacterFormat(characterformat);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iLoop1, 3].Text).ApplyCharacterFormat(characterformat);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iLoop1, 4].Text).ApplyCharacterFormat(characterformat);

                            RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                            tableHousePro.AddRow(true, true);
                        }
                    }




                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);



                    for (int iLoop3 = 0; iLoop3 <= sprTenantDetails_Sheet1.NonEmptyRowCount - 1; iLoop3++)
                    {
                        if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[iLoop3, 0].Text) == iLoop)
                        {
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[iLoop3, 1].Text).ApplyCharacterFormat(characterformat);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                            tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[iLoop3, 2].Text).ApplyCharacterFormat(characterformat);


                            RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                            tableHousePro.AddRow(true, true);
                        }
                    }

                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, iLoop].Text).ApplyCharacterFormat(characterformat);
                  
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, iLoop].Text).ApplyCharacterFormat(characterformat);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Country Name").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[20, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[21, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[22, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 0].AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(characterformatnonbold);
                    tableHousePro[(int)System.Math.Round(RowPlus + Conversion.Val(RowPlusString)), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[23, iLoop].Text).ApplyCharacterFormat(characterformat);
                    RowPlusString = (Conversion.Val(RowPlusString) + 1).ToString();
                    tableHousePro.AddRow(true, true);

                    RowNo = Conversions.ToInteger(RowPlusString);
                }

            }



            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(txtHPPassInc.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);

        }
    }
}
