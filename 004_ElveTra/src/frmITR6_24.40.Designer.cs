using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void FillScheduleTDS()
        {
            int intthrA = 0;
            int intthrC = 0;
            int intthr26QB = 0;
            int i;

            // 1) Filling AdvanceTax-------------------------------------------------------------
            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            var dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            i = 0;

            //i represents the Row of sheet
            int intLoop = dt.Rows.Count - 1;
            for (var j = 0; j <= intLoop; j++)
            {
                if (i >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                if (Conversion.Val(dt.Rows[j]["ChallanAmount"].ToString()) > 0d)
                {
                    sprAdvanceTax_Sheet1.Cells[i, 0].Text = "Advance Tax";
                    sprAdvanceTax_Sheet1.Cells[i, 1].Text = dt.Rows[j]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[i, 2].Text = dt.Rows[j]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[i, 3].Text = dt.Rows[j]["ChallanNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dt.Rows[j]["ChallanAmount"].ToString());
                    i = i + 1;
                }
            }

            // 2) Filling TaxPaidbeforeSelfAssessment (SATax) -------------------------------------------------------
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' ;";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int intOldRows = dt.Rows.Count - 1;
            for (int j = 0; j <= intOldRows; j++)
            {
                if (i >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                sprAdvanceTax_Sheet1.Cells[i, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[i, 1].Text = dt.Rows[j]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 2].Text = dt.Rows[j]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 3].Text = dt.Rows[j]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dt.Rows[j]["Amount"].ToString());
                i = i + 1;
            }

            // 3) Filling SATAX (SATax) only for updated return -------------------------------------------------------
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int intNewRows = dt.Rows.Count - 1;
            for (var j = 0; j <= intNewRows; j++)
            {
                if (i >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                sprAdvanceTax_Sheet1.Cells[i, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[i, 1].Text = dt.Rows[j]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 2].Text = dt.Rows[j]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 3].Text = dt.Rows[j]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dt.Rows[j]["Amount"].ToString());
                i = i + 1;
            }

            // 4) Fill Total Advance Tax 
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));

            TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                int loopTo1 = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    if (intthr26QB >= sprTDS26QB_Sheet1.RowCount)
                        sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;
                    if (intthrA >= sprTDS16A_Sheet1.RowCount)
                        sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
                    if (intthrC >= sprTCS_Sheet1.RowCount)
                        sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;

                    // Z. TCS Details -------------------------------------------------------------------------------
                    if (Operators.CompareString(dt.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        // 1) For Other PAN
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                        {

                            // TDSTCS
                            sprTCS_Sheet1.Cells[intthrC, 0].Text = "O - Other PAN";
                            sprTCS_Sheet1.Cells[intthrC, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[intthrC, 2].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTCS_Sheet1.Cells[intthrC, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[intthrC, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[intthrC, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                            // For Year Brought Forward
                        }
                        else
                        {
                            // For Self
                            sprTCS_Sheet1.Cells[intthrC, 0].Text = "S - Self";
                            sprTCS_Sheet1.Cells[intthrC, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[intthrC, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[intthrC, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[intthrC, 9].Text = dt.Rows[i]["SpousePAN"].ToString();
                            sprTCS_Sheet1.Cells[intthrC, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                            // For Year Brought Forward
                        }

                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                        {
                            sprTCS_Sheet1.Cells[intthrC, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductedYear"].ToString()));
                            sprTCS_Sheet1.Cells[intthrC, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }

                        intthrC = intthrC + 1;
                    }
                    else
                    {
                        // Y. TDSST26QB
                        if ((Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | !TPITRMod1.CheckPAN(dt.Rows[i]["DeductorTAN"].ToString()))
                        {
                            sprTDS26QB_Sheet1.Cells[intthr26QB, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();    // Placing wrong data in this hidden column SeqNo, to prevent the reloading of TAN from onchange event

                            if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                            {
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 5].Text = dt.Rows[i]["DeductedYear"].ToString();
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                            }

                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                // For Other PAN
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 0].Text = "O - Other PAN";
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));  // TDSST26QB=Gross Amount
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 14].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));  // Gross Amount
                                switch (dt.Rows[i]["Description"].ToString() ?? "")
                                {
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "HP";
                                            break;
                                        }

                                    case "from Business / Profession":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "BP";
                                            break;
                                        }

                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "CG";
                                            break;
                                        }

                                    case "from Other Sources":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "OS";
                                            break;
                                        }

                                    case "from Exempt Income":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "EI";
                                            break;
                                        }
                                }

                                sprTDS26QB_Sheet1.Cells[intthr26QB, 16].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                // For Self
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 0].Text = "S - Self";
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 14].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                                switch (dt.Rows[i]["Description"].ToString() ?? "")
                                {
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "HP";
                                            break;
                                        }

                                    case "from Business / Profession":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "BP";
                                            break;
                                        }

                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "CG";
                                            break;
                                        }

                                    case "from Other Sources":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "OS";
                                            break;
                                        }

                                    case "from Exempt Income":
                                        {
                                            sprTDS26QB_Sheet1.Cells[intthr26QB, 15].Value = "EI";
                                            break;
                                        }
                                }

                                sprTDS26QB_Sheet1.Cells[intthr26QB, 16].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }

                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 12].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS26QB_Sheet1.Cells[intthr26QB, 13].Text = dt.Rows[i]["SpousePAN"].ToString();
                            }

                            intthr26QB = intthr26QB + 1;
                        }

                        // Z. TDS16A
                        else
                        {
                            sprTDS16A_Sheet1.Cells[intthrA, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();    // Placing wrong data in this hidden column SeqNo, to prevent the reloading of TAN from onchange event
                            if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
                            {
                                sprTDS16A_Sheet1.Cells[intthrA, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                                sprTDS16A_Sheet1.Cells[intthrA, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                            }

                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                // For Other PAN
                                sprTDS16A_Sheet1.Cells[intthrA, 0].Text = "O - Other PAN";
                                sprTDS16A_Sheet1.Cells[intthrA, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[intthrA, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));  // TDS16A=Gross Amount
                                sprTDS16A_Sheet1.Cells[intthrA, 12].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[intthrA, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));  // Gross Amount
                                string instring = dt.Rows[i]["Description"].ToString();
                                switch (instring ?? "")
                                {
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "HP";
                                            break;
                                        }

                                    case "from Business / Profession":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "BP";
                                            break;
                                        }

                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "CG";
                                            break;
                                        }

                                    case "from Other Sources":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "OS";
                                            break;
                                        }

                                    case "from Exempt Income":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "EI";
                                            break;
                                        }

                                    case "TDS Deducted u/s 194N":
                                        {
                                            sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "NA";
                                            break;
                                        }
                                }

                                sprTDS16A_Sheet1.Cells[intthrA, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                // For Self
                                sprTDS16A_Sheet1.Cells[intthrA, 0].Text = "S - Self";
                                sprTDS16A_Sheet1.Cells[intthrA, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                                string instring = dt.Rows[i]["Description"].ToString();
                                if (Operators.CompareString(instring, "from House Property", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "HP";
                                }
                                else if (Operators.CompareString(instring, "from Business / Profession", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "BP";
                                }
                                else if (Operators.CompareString(instring, "from Capital Gain", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "CG";
                                }
                                else if (Operators.CompareString(instring, "from Other Sources", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "OS";
                                }
                                else if (Operators.CompareString(instring, "from Exempt Income", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "EI";
                                }
                                else if (Operators.CompareString(instring, "TDS Deducted u/s 194N", false) == 0)
                                {
                                    sprTDS16A_Sheet1.Cells[intthrA, 14].Value = "NA";
                                }

                                sprTDS16A_Sheet1.Cells[intthrA, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }

                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS16A_Sheet1.Cells[intthrA, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS16A_Sheet1.Cells[intthrA, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                            }

                            intthrA = intthrA + 1;
                        }
                    }
                }
            }

            dt.Dispose();
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
        }

        private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr115TDPaymentDetails;
        }

        private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt115TD_11.Text = "";
            short i;
            var loopTo = (short)(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i = (short)unchecked(i + 1))
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
        }
    }
}
