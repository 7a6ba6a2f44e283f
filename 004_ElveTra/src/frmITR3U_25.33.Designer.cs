using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void FillScheduleTDS()
        {
            int tds16Row = 0;
            int tcsRow = 0;
            int qbRow = 0;
            DataTable dt = new DataTable();

            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";

            dt = Connect.GetTable(TPITRMod1.strsql);
            int tds16ARow = 0;

            int advRow = 0;
            int lastIndex = checked(dt.Rows.Count - 1);
            int i = 0;
            while (i <= lastIndex)
            {
                if (advRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheet = sprAdvanceTax_Sheet1;
                    sheet.RowCount = checked(sheet.RowCount + 1);
                }
                if (Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString()) > 0.0)
                {
                    sprAdvanceTax_Sheet1.Cells[advRow, 0].Text = "Advance Tax";
                    sprAdvanceTax_Sheet1.Cells[advRow, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advRow, 2].Text = dt.Rows[i]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advRow, 3].Text = dt.Rows[i]["ChallanNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[advRow, 4].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString()));
                    advRow = checked(advRow + 1);
                }
                i = checked(i + 1);
            }

            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ;";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int lastIndex2 = checked(dt.Rows.Count - 1);
            i = 0;
            while (i <= lastIndex2)
            {
                if (advRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheet = sprAdvanceTax_Sheet1;
                    sheet.RowCount = checked(sheet.RowCount + 1);
                }
                sprAdvanceTax_Sheet1.Cells[advRow, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[advRow, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 4].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(dt.Rows[i]["Amount"].ToString()));
                advRow = checked(advRow + 1);
                i = checked(i + 1);
            }

            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int lastIndex3 = checked(dt.Rows.Count - 1);
            i = 0;
            while (i <= lastIndex3)
            {
                if (advRow >= sprAdvanceTax_Sheet1.RowCount)
                {
                    FarPoint.Win.Spread.SheetView sheet = sprAdvanceTax_Sheet1;
                    sheet.RowCount = checked(sheet.RowCount + 1);
                }
                sprAdvanceTax_Sheet1.Cells[advRow, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[advRow, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[advRow, 4].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(dt.Rows[i]["Amount"].ToString()));
                advRow = checked(advRow + 1);
                i = checked(i + 1);
            }

            this.sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprAdvanceTax), 0, 0));

            TPITRMod1.strsql = "select * from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                int lastIndex4 = checked(dt.Rows.Count - 1);
                i = 0;
                while (i <= lastIndex4)
                {
                    if (tds16Row >= sprTDS16_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheet = sprTDS16_Sheet1;
                        sheet.RowCount = checked(sheet.RowCount + 1);
                    }
                    if (tds16ARow >= sprTDS16A_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheet = sprTDS16A_Sheet1;
                        sheet.RowCount = checked(sheet.RowCount + 1);
                    }
                    if (tcsRow >= sprTCS_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheet = sprTCS_Sheet1;
                        sheet.RowCount = checked(sheet.RowCount + 1);
                    }
                    if (qbRow >= sprTDS26QB_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView sheet = sprTDS26QB_Sheet1;
                        sheet.RowCount = checked(sheet.RowCount + 1);
                    }
                    if (Operators.CompareString(dt.Rows[i]["Description"].ToString(), "from Salary", false) == 0)
                    {
                        sprTDS16_Sheet1.Cells[tds16Row, 0].Text = dt.Rows[i]["DeductorTAN"].ToString();
                        sprTDS16_Sheet1.Cells[tds16Row, 1].Text = dt.Rows[i]["DeductorName"].ToString();
                        sprTDS16_Sheet1.Cells[tds16Row, 2].Text = dt.Rows[i]["AmountPaid"].ToString();
                        sprTDS16_Sheet1.Cells[tds16Row, 3].Text = dt.Rows[i]["TaxDeducted"].ToString();
                        tds16Row = checked(tds16Row + 1);
                    }
                    else if (Operators.CompareString(dt.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 0].Text = "2 - Spouse or Other Person";
                            sprTCS_Sheet1.Cells[tcsRow, 2].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                        }
                        else
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 0].Text = "1 - Self";
                            sprTCS_Sheet1.Cells[tcsRow, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 9].Text = dt.Rows[i]["SpousePAN"].ToString();
                            sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                        }
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
                        {
                            sprTCS_Sheet1.Cells[tcsRow, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductedYear"].ToString()));
                            sprTCS_Sheet1.Cells[tcsRow, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }
                        tcsRow = checked(tcsRow + 1);
                    }
                    else if (Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Sale of Agricultural land u/s 2(14)", false) == 0 | !TPITRMod1.CheckPAN(dt.Rows[i]["DeductorTAN"].ToString()))
                    {
                        sprTDS26QB_Sheet1.Cells[qbRow, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                        if (dt.Rows[i]["Section"].ToString().Contains("–"))
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 16].Text = dt.Rows[i]["Section"].ToString().Split(new char[]
                            {
                                '–'
                            })[0].Trim();
                        }
                        else if (dt.Rows[i]["Section"].ToString().Contains("-"))
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 16].Text = dt.Rows[i]["Section"].ToString().Split(new char[]
                            {
                                '-'
                            })[0].Trim();
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 16].Text = dt.Rows[i]["Section"].ToString().Trim();
                        }
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0.0)
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                            sprTDS26QB_Sheet1.Cells[qbRow, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 0].Text = "O - Other PAN";
                            sprTDS26QB_Sheet1.Cells[qbRow, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTDS26QB_Sheet1.Cells[qbRow, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            string stringValue = Strings.Trim(dt.Rows[i]["Description"].ToString());
                            switch (stringValue)
                            {
                                case "from Business / Profession":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "BP";
                                    break;
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "HP";
                                    break;
                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "CG";
                                    break;
                                case "from Other Sources":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "OS";
                                    break;
                                case "from Exempt Income":
                                case "Sale of Agricultural land u/s 2(14)":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "EI";
                                    break;
                            }
                            sprTDS26QB_Sheet1.Cells[qbRow, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 0].Text = "S - Self";
                            sprTDS26QB_Sheet1.Cells[qbRow, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            string stringValue2 = Strings.Trim(dt.Rows[i]["Description"].ToString());
                            switch (stringValue2)
                            {
                                case "from Business / Profession":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "BP";
                                    break;
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "HP";
                                    break;
                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "CG";
                                    break;
                                case "from Other Sources":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "OS";
                                    break;
                                case "from Exempt Income":
                                case "Sale of Agricultural land u/s 2(14)":
                                    sprTDS26QB_Sheet1.Cells[qbRow, 14].Value = "EI";
                                    break;
                            }
                            sprTDS26QB_Sheet1.Cells[qbRow, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[qbRow, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                            sprTDS26QB_Sheet1.Cells[qbRow, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                        }
                        qbRow = checked(qbRow + 1);
                    }
                    else
                    {
                        sprTDS16A_Sheet1.Cells[tds16ARow, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                        if (dt.Rows[i]["Section"].ToString().Contains("–"))
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = dt.Rows[i]["Section"].ToString().Split(new char[]
                            {
                                '–'
                            })[0].Trim();
                        }
                        else if (dt.Rows[i]["Section"].ToString().Contains("-"))
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = dt.Rows[i]["Section"].ToString().Split(new char[]
                            {
                                '-'
                            })[0].Trim();
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 16].Text = dt.Rows[i]["Section"].ToString().Trim();
                        }
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) != 0.0)
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                            sprTDS16A_Sheet1.Cells[tds16ARow, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "O - Other PAN";
                            sprTDS16A_Sheet1.Cells[tds16ARow, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            string stringValue3 = dt.Rows[i]["Description"].ToString();
                            switch (stringValue3)
                            {
                                case "from Business / Profession":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
                                    break;
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
                                    break;
                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
                                    break;
                                case "from Other Sources":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
                                    break;
                                case "from Exempt Income":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
                                    break;
                                case "TDS Deducted u/s 194N":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
                                    break;
                            }
                            sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "S - Self";
                            sprTDS16A_Sheet1.Cells[tds16ARow, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            string stringValue4 = dt.Rows[i]["Description"].ToString();
                            switch (stringValue4)
                            {
                                case "from Business / Profession":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
                                    break;
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
                                    break;
                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
                                    break;
                                case "from Other Sources":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
                                    break;
                                case "from Exempt Income":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
                                    break;
                                case "TDS Deducted u/s 194N":
                                    sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
                                    break;
                            }
                            sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[tds16ARow, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                            sprTDS16A_Sheet1.Cells[tds16ARow, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                        }
                        tds16ARow = checked(tds16ARow + 1);
                    }
                    i = checked(i + 1);
                }
            }
            dt.Dispose();
            this.sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS26QB), 0, 0));
            this.sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS16), 0, 0));
            this.sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS16A), 0, 0));
            this.sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTCS), 0, 0));
        }
    }
}
