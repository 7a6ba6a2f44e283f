using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{




public partial class frmITR1_26 : System.Windows.Forms.Form
{
    private void WriteErrorFile(int IntRowNum, string strText)
    {
        if (this.sprValidation_Sheet1.RowCount >= 50)
        {
            {
                var withBlock = this.sprValidation_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }
        this.sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
    }

    private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        string LCd = (string)this.sprDeduction_Sheet1.Cells[e.Row, 0].Text;
        FarPoint.Win.Spread.SheetView sheet;
        switch (LCd ?? "")
        {
            case "80CCG":
                {
                    var withBlock = this.sprDeduction_Sheet1;
                    withBlock.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                    break;
                }

            case "80D":
                {
                    break;
                }

            case "80DD":
                {
                    var withBlock1 = this.sprDeduction_Sheet1;
                    withBlock1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                    object argCboCodes = "80DD";
                    sheet = this.sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText((string)Conversions.ToString(argCboCodes), checked((short)e.Row), ref sheet);
                    this.sprDeduction_Sheet1 = sheet;
                    break;
                }

            case "80DDB":
                {
                    var withBlock2 = this.sprDeduction_Sheet1;
                    withBlock2.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000";
                    object argCboCodes1 = "80DDB";
                    sheet = this.sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText((string)Conversions.ToString(argCboCodes1), checked((short)e.Row), ref sheet);
                    this.sprDeduction_Sheet1 = sheet;
                    break;
                }

            case "80CCDEmployeeOrSE":
                {
                    var withBlock3 = this.sprDeduction_Sheet1;
                    withBlock3.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                    break;
                }

            case "80CCDEmployer":
                {
                    var withBlock4 = this.sprDeduction_Sheet1;
                    withBlock4.Cells[e.Row, 1].Note = "Employers Contribution";
                    break;
                }

            case "80U":
                {
                    var withBlock5 = this.sprDeduction_Sheet1;
                    withBlock5.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                    object argCboCodes2 = "80U";
                    sheet = this.sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText((string)Conversions.ToString(argCboCodes2), checked((short)e.Row), ref sheet);
                    this.sprDeduction_Sheet1 = sheet;
                    break;
                }

            default:
                {
                    var withBlock6 = this.sprDeduction_Sheet1;
                    withBlock6.Cells[e.Row, 1].Note = "";
                    break;
                }
        }
    }
}
}
