using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void FillScheduleTDS()
        {
            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            DataTable selectedRange = new DataTable();
            selectedRange = Connect.GetTable(TPITRMod1.strsql);
            int i;
            int advanceTaxRow = 0;
            int lastAdvTax = selectedRange.Rows.Count - 1;
            i = 0;
            while (i <= lastAdvTax)
            {
                if (advanceTaxRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheetView = sprAdvanceTax_Sheet1;
                    (sheetView).RowCount = checked((sheetView).RowCount + 1);
                }
                if (Conversion.Val(selectedRange.Rows[i]["ChallanAmount"].ToString()) > 0.0)
                {
                    sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 0].Text = "Advance Tax";
                    sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 1].Text = selectedRange.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 2].Text = selectedRange.Rows[i]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 3].Text = selectedRange.Rows[i]["ChallanNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 4].Value = Conversion.Val(selectedRange.Rows[i]["ChallanAmount"].ToString());
                    advanceTaxRow = checked(advanceTaxRow + 1);
                }
                i = checked(i + 1);
            }
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' ;";
            selectedRange = new DataTable();
            selectedRange = Connect.GetTable(TPITRMod1.strsql);
            int lastTaxPaid = selectedRange.Rows.Count - 1;
            i = 0;
            while (i <= lastTaxPaid)
            {
                if (advanceTaxRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheetView2 = sprAdvanceTax_Sheet1;
                    (sheetView2).RowCount = checked((sheetView2).RowCount + 1);
                }
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 1].Text = selectedRange.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 2].Text = selectedRange.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 3].Text = selectedRange.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 4].Value = Conversion.Val(selectedRange.Rows[i]["Amount"].ToString());
                advanceTaxRow = checked(advanceTaxRow + 1);
                i = checked(i + 1);
            }
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            selectedRange = new DataTable();
            selectedRange = Connect.GetTable(TPITRMod1.strsql);
            int lastSATax = selectedRange.Rows.Count - 1;
            i = 0;
            while (i <= lastSATax)
            {
                if (advanceTaxRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheetView3 = sprAdvanceTax_Sheet1;
                    (sheetView3).RowCount = checked((sheetView3).RowCount + 1);
                }
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 1].Text = selectedRange.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 2].Text = selectedRange.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 3].Text = selectedRange.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[advanceTaxRow, 4].Value = Conversion.Val(selectedRange.Rows[i]["Amount"].ToString());
                advanceTaxRow = checked(advanceTaxRow + 1);
                i = checked(i + 1);
            }
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
            TPITRMod1.strsql = "select * from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            selectedRange.Clear();
            selectedRange = new DataTable();
            selectedRange = Connect.GetTable(TPITRMod1.strsql);
            if (selectedRange.Rows.Count > 0)
            {
                int lastTDS = selectedRange.Rows.Count - 1;
                int salaryRow = default;
                int otherTDSRow = default;
                int tcsRow = default;
                int tds26QBRow = default;
                i = 0;
                while (i <= lastTDS)
                {
                    if (salaryRow >= sprTDS16_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheetView4 = sprTDS16_Sheet1;
                        (sheetView4).RowCount = checked((sheetView4).RowCount + 1);
                    }
                    if (otherTDSRow >= sprTDS16A_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheetView5 = sprTDS16A_Sheet1;
                        (sheetView5).RowCount = checked((sheetView5).RowCount + 1);
                    }
                    if (tcsRow >= sprTCS_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheetView6 = sprTCS_Sheet1;
                        (sheetView6).RowCount = checked((sheetView6).RowCount + 1);
                    }
                    if (tds26QBRow >= sprTDS26QB_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheetView7 = sprTDS26QB_Sheet1;
                        (sheetView7).RowCount = checked((sheetView7).RowCount + 1);
                    }
                    if (Operators.CompareString(selectedRange.Rows[i]["Description"].ToString(), "from Salary", false) == 0)
                    {
                        sprTDS16_Sheet1.Cells[salaryRow, 0].Text = selectedRange.Rows[i]["DeductorTAN"].ToString();
                        sprTDS16_Sheet1.Cells[salaryRow, 1].Text = selectedRange.Rows[i]["DeductorName"].ToString();
                        sprTDS16_Sheet1.Cells[salaryRow, 2].Text = selectedRange.Rows[i]["AmountPaid"].ToString();
                        sprTDS16_Sheet1.Cells[salaryRow, 3].Text = selectedRange.Rows[i]["TaxDeducted"].ToString();
                        salaryRow = checked(salaryRow + 1);
                    }
                    else if (Operators.CompareString(selectedRange.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        if (Operators.CompareString(Strings.Trim(selectedRange.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 0].Text = "2 - Spouse or Other Person";
                            sprTCS_Sheet1.Cells[tcsRow, 2].Text = selectedRange.Rows[i]["OthPAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 6].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 8].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountCarryfd"].ToString()));
                        }
                        else
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 0].Text = "1 - Self";
                            sprTCS_Sheet1.Cells[tcsRow, 1].Text = selectedRange.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 5].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 9].Text = selectedRange.Rows[i]["SpousePAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountCarryfd"].ToString()));
                        }
                        if (Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 3].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["DeductedYear"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 4].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()));
                        }
                        tcsRow = checked(tcsRow + 1);
                    }
                    else
                    {
                        if (Operators.CompareString(selectedRange.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(selectedRange.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | Operators.CompareString(selectedRange.Rows[i]["Description"].ToString(), "Sale of Agricultural land u/s 2(14)", false) == 0 | !TPITRMod1.CheckPAN(selectedRange.Rows[i]["DeductorTAN"].ToString()))
                        {
                            sprTDS26QB_Sheet1.Cells[tds26QBRow, 3].Text = selectedRange.Rows[i]["DeductorTAN"].ToString();
                            if (selectedRange.Rows[i]["Section"].ToString().Contains("–"))
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (selectedRange.Rows[i]["Section"].ToString().Contains("-"))
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Trim();
                            }
                            if (Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 4].Text = selectedRange.Rows[i]["DeductedYear"].ToString();
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 5].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()));
                            }
                            if (Operators.CompareString(Strings.Trim(selectedRange.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "O - Other PAN";
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 1].Text = selectedRange.Rows[i]["OthPAN"].ToString();
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 9].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 7].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["OthIncome"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 8].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 13].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountPaid"].ToString()));
                                string description = Strings.Trim(selectedRange.Rows[i]["Description"].ToString());
                                switch (description)
                                {
                                    case "from Business / Profession":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "BP";
                                        break;
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "HP";
                                        break;
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "CG";
                                        break;
                                    case "from Other Sources":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "OS";
                                        break;
                                    case "from Exempt Income":
                                    case "Sale of Agricultural land u/s 2(14)":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "EI";
                                        break;
                                }
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Text = selectedRange.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "S - Self";
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 6].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 9].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 13].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountPaid"].ToString()));
                                string description2 = Strings.Trim(selectedRange.Rows[i]["Description"].ToString());
                                switch (description2)
                                {
                                    case "from Business / Profession":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "BP";
                                        break;
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "HP";
                                        break;
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "CG";
                                        break;
                                    case "from Other Sources":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "OS";
                                        break;
                                    case "from Exempt Income":
                                    case "Sale of Agricultural land u/s 2(14)":
                                        sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Value = "EI";
                                        break;
                                }
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Text = selectedRange.Rows[i]["AmountCarryfd"].ToString();
                            }
                            if (Operators.CompareString(Strings.Trim(selectedRange.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["SpouseInc"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 11].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS26QB_Sheet1.Cells[tds26QBRow, 12].Text = selectedRange.Rows[i]["SpousePAN"].ToString();
                            }
                            tds26QBRow = checked(tds26QBRow + 1);
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[otherTDSRow, 3].Text = selectedRange.Rows[i]["DeductorTAN"].ToString();
                            if (selectedRange.Rows[i]["Section"].ToString().Contains("–"))
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (selectedRange.Rows[i]["Section"].ToString().Contains("-"))
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 16].Text = selectedRange.Rows[i]["Section"].ToString().Trim();
                            }
                            if (Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()) != 0.0)
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 4].Text = selectedRange.Rows[i]["DeductedYear"].ToString();
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 5].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountBroughtfd"].ToString()));
                            }
                            if (Operators.CompareString(Strings.Trim(selectedRange.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 0].Text = "O - Other PAN";
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 1].Text = selectedRange.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 9].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 7].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["OthIncome"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 8].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 13].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountPaid"].ToString()));
                                string description3 = selectedRange.Rows[i]["Description"].ToString();
                                switch (description3)
                                {
                                    case "from Business / Profession":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "BP";
                                        break;
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "HP";
                                        break;
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "CG";
                                        break;
                                    case "from Other Sources":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "OS";
                                        break;
                                    case "from Exempt Income":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "EI";
                                        break;
                                    case "TDS Deducted u/s 194N":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "NA";
                                        break;
                                }
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 15].Text = selectedRange.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 0].Text = "S - Self";
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 6].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 9].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 13].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["AmountPaid"].ToString()));
                                string description4 = selectedRange.Rows[i]["Description"].ToString();
                                switch (description4)
                                {
                                    case "from Business / Profession":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "BP";
                                        break;
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "HP";
                                        break;
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "CG";
                                        break;
                                    case "from Other Sources":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "OS";
                                        break;
                                    case "from Exempt Income":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "EI";
                                        break;
                                    case "TDS Deducted u/s 194N":
                                        sprTDS16A_Sheet1.Cells[otherTDSRow, 14].Value = "NA";
                                        break;
                                }
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 15].Text = selectedRange.Rows[i]["AmountCarryfd"].ToString();
                            }
                            if (Operators.CompareString(Strings.Trim(selectedRange.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 10].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["SpouseInc"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 11].Text = Conversions.ToString(Conversion.Val(selectedRange.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS16A_Sheet1.Cells[otherTDSRow, 12].Text = selectedRange.Rows[i]["SpousePAN"].ToString();
                            }
                            otherTDSRow = checked(otherTDSRow + 1);
                        }
                    }
                    i = checked(i + 1);
                }
            }
            selectedRange.Dispose();
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
        }
    }
}
