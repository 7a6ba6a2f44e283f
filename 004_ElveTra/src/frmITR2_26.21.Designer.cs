namespace ElveTra
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        #region Windows Form Designer generated code
        internal virtual System.Windows.Forms.TextBox txtVerificationPAN { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFatherName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFullName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTRPName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTRPIDNo { get; set; }

        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTRPAmount { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSalaryIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHousePropIncome { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherAllowance { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboCapacity { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHPPassInc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary { get; set; }

        internal virtual System.Windows.Forms.TextBox txtNetSalary { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDeductionUS16 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16ii { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16iii { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16ia { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtVerPlace { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1 { get; set; }
        #endregion
    }
}
