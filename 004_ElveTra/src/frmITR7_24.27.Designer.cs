using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR7_24 : System.Windows.Forms.Form
{
    private void sprExmpIncomeUS1021_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprExmpIncomeUS1021_Sheet1.RowCount = sprExmpIncomeUS1021_Sheet1.RowCount + 1;
        }
    }

    private void sprExmptIncomeUS1023C_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprExmptIncomeUS1023C_Sheet1.RowCount = sprExmptIncomeUS1023C_Sheet1.RowCount + 1;
        }
    }

    private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprBankForeign;
    }

    private void sprExmpIncomeUS1021_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtExmpIncomeUS1021.Text = "";
        var loopTo = (short)(sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);
        for (short intR = 0; intR <= loopTo; intR++)
            txtExmpIncomeUS1021.Text = Conversions.ToString(Conversion.Val(txtExmpIncomeUS1021.Text) + Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[intR, 1].Value));
    }

    private void sprExmptIncomeUS1023C_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtExmptIncomeUS1023C.Text = "";
        var loopTo = (short)(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
        for (short intR = 0; intR <= loopTo; intR++)
            txtExmptIncomeUS1023C.Text = Conversions.ToString(Conversion.Val(txtExmptIncomeUS1023C.Text) + Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[intR, 1].Value));
    }

    private void MaximiseSpread(Control sprActiveCintrol)
    {
        // To maximise the height of the spread 
        sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
        sprActiveCintrol.BringToFront(); // Bring selected spread to front
    }

    private void MinimisedSprad(Control sprActiveCintrol)
    {
        // To minimised the height of the spread 
        sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
    }

    private void sprAuditSec_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprProjectOrInstDtls);
    }

    private void sprAuditSec_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprProjectOrInstDtls);
    }

    private void sprSchKPartB_Enter(object sender, EventArgs e)
    {
    }

    private void sprSchKPartB_Leave(object sender, EventArgs e)
    {
    }

    private void sprSchKPartC_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprSchKPartC);
    }

    private void sprSchKPartC_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprSchKPartC);
    }

    private void sprSchLAuthorName_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprSchLAuthorName);
    }

    private void sprSchLAuthorName_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprSchLAuthorName);
    }

    private void sprSchLNamePY_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprSchLNamePY);
    }

    private void sprSchLNamePY_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprSchLNamePY);
    }

    private void sprSchLContribution_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprSchLContribution);
    }

    private void sprSchLContribution_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprSchLContribution);
    }

    private void sprSchLRelativesName_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprSchLRelativesName);
    }

    private void sprSchLRelativesName_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprSchLRelativesName);
    }

    private void sprTDS16A_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprTDS16A);
    }

    private void sprTDS16A_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprTDS16A);
    }

    private void sprTDS26QB_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprTDS26QB);
    }

    private void sprTDS26QB_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprTDS26QB);
    }

    private void sprTCS_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprTCS);
    }

    private void sprTCS_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprTCS);
    }

    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
        txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
    }

    private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
    {
        txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
    }

    private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
        var loopTo = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
        for (short intR = 0; intR <= loopTo; intR++)
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[intR, 1].Value));
    }

    private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1;
        }
    }

    private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
    {
        txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOSIncDisallwnExmpUs10.Text));
    }

    private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtOSOthers.Text = Conversions.ToString(0);
        var loopTo = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
        for (short intR = 0; intR <= loopTo; intR++)
            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[intR, 1].Value));
    }

    private void txtOS68_TextChanged(object sender, EventArgs e)
    {
        txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
    }

    private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
    {
        txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtDTAA.Text));
    }

    private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtDTAA.Text = Conversions.ToString(0);
        var loopTo = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
        for (short intR = 0; intR <= loopTo; intR++)
        {
            txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[intR, 0].Value));
            if (Conversion.Val(sprOS2_Sheet1.Cells[intR, 5].Value) < Conversion.Val(sprOS2_Sheet1.Cells[intR, 8].Value))
            {
                sprOS2_Sheet1.Cells[intR, 9].Text = sprOS2_Sheet1.Cells[intR, 5].Text;
            }
            else
            {
                sprOS2_Sheet1.Cells[intR, 9].Text = sprOS2_Sheet1.Cells[intR, 8].Text;
            }
        }
    }

    private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
    {
        txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtIntExp57.Text));
    }

    private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
    {
        txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
    }

    private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
        {
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = 0; // Income from others Change
        }
        else
        {
            txtOtherIncome.Text = Conversions.ToString(0);
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = -Conversion.Val(txtIncomeFrmOthSrc.Text);
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = 0;
        }
        txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
        txtOtherIncomeOthSource.Text =Conversions.ToString( (Conversion.Val(txtOSTotSI.Text)+ ( Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d ? 0 : Conversion.Val(txtIncomeFrmOthSrc.Text))));
        sprCurrYearSetoff_Change(null, null);
    }

    private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
    {
        txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
    }

    private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
    {
        txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d ? 0 : Conversion.Val(txtBalanceRaceHorseIncome.Text));
        txtOtherSourceIncome.Text =Conversions.ToString((Conversion.Val(txtOtherIncomeOthSource.Text)+ ( Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d ? Conversion.Val(txtBalanceRaceHorseIncome.Text) : 0)));
        if (Conversion.Val(txtRaceHorseIncome.Text) >= 0d)
        {
            sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtRaceHorseIncome.Text);
        }
        else
        {
            sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
        }

        txtIncomFromOtherSources.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
        Applicability_PartBTIB1();
    }

    private string FormatRoman(int n, byte bytCase)
    {
        string FormatRomanRet = default;
        if (n == 0)
        {
            FormatRomanRet = "0";
        }
        else
        {
            string strRomanMap;
            if (bytCase == 1)
            {
                strRomanMap = "IVXLCDM";
            }
            else
            {
                strRomanMap = "ivxlcdm";
            }
            long intDivident = Math.Abs(n);
            string strArabic = "";
            int i = 1;
            // do a digit at a time
            do
            {
                int intDigit = (int)(intDivident % 10L);
                intDivident = intDivident / 10L;
                switch (intDigit)
                {
                    case var @case when 0 <= @case && @case <= 3:
                        {
                            strArabic = strArabic.PadLeft(intDigit + Strings.Len(strArabic), Conversions.ToChar(Strings.Mid(strRomanMap, i, 1)));
                            break;
                        }
                    case 4:
                        {
                            strArabic = Strings.Mid(strRomanMap, i, 2) + strArabic;
                            break;
                        }
                    case var case1 when 5 <= case1 && case1 <= 8:
                        {
                            strArabic = Strings.Mid(strRomanMap, i + 1, 1) + strArabic.PadLeft(intDigit - 5 + Strings.Len(strArabic), Conversions.ToChar(Strings.Mid(strRomanMap, i, 1)));
                            break;
                        }
                    case 9:
                        {
                            strArabic = Strings.Mid(strRomanMap, i, 1) + Strings.Mid(strRomanMap, i + 2, 1) + strArabic;
                            break;
                        }
                }

                i += 2;
            }
            while (i <= 5);
            // take care of 1000s
            strArabic = strArabic.PadLeft((int)(intDivident + Strings.Len(strArabic)), 'M');

            if (n < 0)
            {
                strArabic = "-" + strArabic;
            }
            FormatRomanRet = strArabic;
        }

        return FormatRomanRet;
    }

    private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        string strText = Conversions.ToString(sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text);
        if (strText.Contains("|"))
        {
            sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strText, "|")[2]);
            sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strText, "|")[1]);
        }
    }

    private void sprSchET_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtIncChrgbleUS13B.Text = Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[13, 2].Value));
    }

    private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprBusinessActivity;
    }

    private void btnSaveToComputation_Click(object sender, EventArgs e)
    {
        if (TPITRMod1.blnImportITR)
        {
            var clsSaveData = new clsSaveData();
            clsSaveData.SaveToDataBase("7");
            return;
        }
        var dlgRes = MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
        if (dlgRes == DialogResult.Yes)
        {
            var clsSaveData = new clsSaveData();
            clsSaveData.SaveToDataBase("7");
            Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
        }
    }

    private void txtDonationChargable_TextChanged(object sender, EventArgs e)
    {
        txtAnonymousDonations.Text = Conversions.ToString(Conversion.Val(txtDonationChargable.Text));
    }

    private void sprProjectOrInstDtls_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (e.Column == 1)
        {
            ClassificationCode((short)e.Row);
        }
    }

    private void ClassificationCode(short intR)
    {
        string[] arrItems = default;
        var ctCombo = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
        ctCombo.ListWidth = 0;
        ctCombo.MaxDrop = 15;
        ctCombo.Editable = true;
        {
            var withBlock = sprProjectOrInstDtls_Sheet1;
            withBlock.Cells[intR, 2].Text = "";
            switch (withBlock.Cells[intR, 1].Text ?? "")
            {
                case "CHARITABLERELIGIOUS":
                    {
                        arrItems = new string[] { "Relief of the poor-iA", "Education-iB", "Medical Relief-iC", "Preservation of environment including watersheds, forests and  wildlife-iD", "Preservation of monuments or places or objects of artistic or historic interest-iE", "Object of general public utility-iF", "YOGA-YOGA", "Religious-RELIGIOUS" };
                        break;
                    }

                case "RESEARCH":
                    {
                        arrItems = new string[] { "Scientific Research-iiiA", "Social Research-iiiB", "Statistical research-iiiC", "Any other research-iiiD" };
                        break;
                    }

                case "NEWSAGENCY":
                    {
                        arrItems = new string[] { "News Agency-NEWSAGENCY" };
                        break;
                    }

                case "PROFESSIONALBODIES":
                    {
                        arrItems = new string[] { "Law-vA", "Medicine-vB", "Accountancy-vC", "Engineering-vD", "Architecture-vE", "Company secretaries-vF", "Chemistry-vG", "Materials management-vH", "Town planning-vI", "Any other profession-vJ" };
                        break;
                    }

                case "TRADEUNION":
                    {
                        arrItems = new string[] { "Trade union-TRADEUNION" };
                        break;
                    }

                case "POLITICAL":
                    {
                        arrItems = new string[] { "Political party-POLITICAL_PARTY" };
                        break;
                    }

                case "ELECTORALTRUST":
                    {
                        arrItems = new string[] { "Electoral trust-ELECTORALTRUST" };
                        break;
                    }

                case "OTHERS":
                    {
                        arrItems = new string[] { "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA", "Infrastructure Debt fund u/s 1047-ixB", "Any other-OTH" };
                        break;
                    }
            }
            ctCombo.Items = arrItems;
            sprProjectOrInstDtls_Sheet1.Cells[intR, 2].CellType = ctCombo;
        }
    }

    private string GetProjectCode(string strCode)
    {
        string GetProjectCodeRet = default;
        if (strCode == "iA")
        {
            GetProjectCodeRet = "Relief of the poor-iA";
        }
        else if (strCode == "iB")
        {
            GetProjectCodeRet = "Education-iB";
        }
        else if (strCode == "iC")
        {
            GetProjectCodeRet = "Medical Relief-iC";
        }
        else if (strCode == "iD")
        {
            GetProjectCodeRet = "Preservation of environment including watersheds, forests and  wildlife-iD";
        }
        else if (strCode == "iE")
        {
            GetProjectCodeRet = "Preservation of monuments or places or objects of artistic or historic interest-iE";
        }
        else if (strCode == "iF")
        {
            GetProjectCodeRet = "Object of general public utility-iF";
        }
        else if (strCode == "iG")
        {
            GetProjectCodeRet = "Development of khadi or village industries-iG";
        }
        else if (strCode == "RELIGIOUS")
        {
            GetProjectCodeRet = "Religious-RELIGIOUS";
        }
        else if (strCode == "iiiA")
        {
            GetProjectCodeRet = "Scientific Research-iiiA";
        }
        else if (strCode == "iiiB")
        {
            GetProjectCodeRet = "Social Research-iiiB";
        }
        else if (strCode == "iiiC")
        {
            GetProjectCodeRet = "Statistical research-iiiC";
        }
        else if (strCode == "iiiD")
        {
            GetProjectCodeRet = "Any other research-iiiD";
        }
        else if (strCode == "NEWSAGENCY")
        {
            GetProjectCodeRet = "News Agency-NEWSAGENCY";
        }
        else if (strCode == "vA")
        {
            GetProjectCodeRet = "Law-vA";
        }
        else if (strCode == "vB")
        {
            GetProjectCodeRet = "Medicine-vB";
        }
        else if (strCode == "vC")
        {
            GetProjectCodeRet = "Accountancy-vC";
        }
        else if (strCode == "vD")
        {
            GetProjectCodeRet = "Engineering-vD";
        }
        else if (strCode == "vE")
        {
            GetProjectCodeRet = "Architecture-vE";
        }
        else if (strCode == "vF")
        {
            GetProjectCodeRet = "Company secretaries-vF";
        }
        else if (strCode == "vG")
        {
            GetProjectCodeRet = "Chemistry-vG";
        }
        else if (strCode == "vH")
        {
            GetProjectCodeRet = "Materials management-vH";
        }
        else if (strCode == "vI")
        {
            GetProjectCodeRet = "Town planning-vI";
        }
        else if (strCode == "vJ")
        {
            GetProjectCodeRet = "Any other profession-vJ";
        }
        else if (strCode == "TRADEUNION")
        {
            GetProjectCodeRet = "Trade union-TRADEUNION";
        }
        else if (strCode == "POLITICAL_PARTY")
        {
            GetProjectCodeRet = "Political party-POLITICAL_PARTY";
        }
        else if (strCode == "ELECTORALTRUST")
        {
            GetProjectCodeRet = "Electoral trust-ELECTORALTRUST";
        }
        else if (strCode == "ixA")
        {
            GetProjectCodeRet = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA";
        }
        else if (strCode == "ixB")
        {
            GetProjectCodeRet = "Infrastructure Debt fund u/s 1047-ixB";
        }
        else if (strCode == "OTH")
        {
            GetProjectCodeRet = "Any Other-OTH";
        }
        return GetProjectCodeRet;
    }

    private void sprDtlsSHEndPreviousYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprDtlsSHEndPreviousYearUC_Sheet1.RowCount = sprDtlsSHEndPreviousYearUC_Sheet1.RowCount + 1;
        }
    }
}
}
