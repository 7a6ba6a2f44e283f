/*
 * Keeps the agricultural-income, exempt-income and donation figures of a tax-return form in step
 * with its text boxes and FpSpread grids. Each control property detaches its handlers from the old
 * control and attaches them to the new one, and those change, focus and edit handlers recompute
 * totals as the user works. RunAgriloss drives a full pass: LoadConnection fills the grids and
 * agricultural boxes, RuncheckConditions runs the calculations in a fixed order, the form is saved
 * and both grids are padded with rows. The text boxes double as working storage, so writing one
 * often fires TextChanged handlers that rewrite others.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        #region Controls
        /// <summary>
        /// No handlers are attached here. Calculate_Totals and the two grid EditChange handlers
        /// write the sum of the tax-liable donation totals from both grids into this box.
        /// </summary>
        internal virtual TextBox txtTotalDonations
        {
            get { return _txtTotalDonations; }
            set { _txtTotalDonations = value; }
        }

        /// <summary>
        /// Removes the handler from the outgoing control before storing the new one and attaching
        /// it there, so replacing the box never leaves the old one wired to this form. The handler
        /// attached is the one named txtAmtDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtAmtDonationD
        {
            get { return _txtAmtDonationD; }
            set
            {
                if (_txtAmtDonationD != null)
                    _txtAmtDonationD.TextChanged -= txtAmtDonationA_TextChanged;
                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                    _txtAmtDonationD.TextChanged += txtAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Same detach-then-attach pattern, here for six events. EditChange drives
        /// Calculate_Totals, and Enter and Leave both hand the grid to SaveLoadGrid. Leave, Enter
        /// and MouseDown are subscribed through the Control base type.
        /// </summary>
        internal virtual FpSpread spr80RA
        {
            get { return _spr80RA; }
            set
            {
                if (_spr80RA != null)
                {
                    _spr80RA.EditChange -= spr80RA_EditChange;
                    _spr80RA.Advance -= spr80RA_Advance;
                    _spr80RA.Change -= spr80RA_Change;
                    ((Control)_spr80RA).Leave -= spr80RA_Leave;
                    ((Control)_spr80RA).Enter -= spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown -= spr80RA_MouseDown;
                }
                _spr80RA = value;
                if (_spr80RA != null)
                {
                    _spr80RA.EditChange += spr80RA_EditChange;
                    _spr80RA.Advance += spr80RA_Advance;
                    _spr80RA.Change += spr80RA_Change;
                    ((Control)_spr80RA).Leave += spr80RA_Leave;
                    ((Control)_spr80RA).Enter += spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown += spr80RA_MouseDown;
                }
            }
        }

        /// <summary>
        /// Calculate_Totals reads rows 3 to 6 of this sheet and writes the totals into row 10.
        /// sprEclassExempIGrid_Leave reads the cash total back from row 10, column 6.
        /// </summary>
        internal virtual SheetView spr80RA_Sheet1
        {
            get { return _spr80RA_Sheet1; }
            set { _spr80RA_Sheet1 = value; }
        }

        internal virtual TextBox txt80RAOthMode
        {
            get { return _txt80RAOthMode; }
            set { _txt80RAOthMode = value; }
        }

        internal virtual TextBox txt80RACash
        {
            get { return _txt80RACash; }
            set { _txt80RACash = value; }
        }

        internal virtual TextBox txt80RAEligibleDon
        {
            get { return _txt80RAEligibleDon; }
            set { _txt80RAEligibleDon = value; }
        }

        internal virtual TextBox txt80RADonation
        {
            get { return _txt80RADonation; }
            set { _txt80RADonation = value; }
        }

        internal virtual Label Label174
        {
            get { return _Label174; }
            set { _Label174 = value; }
        }

        internal virtual TextBox txt80GGAOthMode
        {
            get { return _txt80GGAOthMode; }
            set { _txt80GGAOthMode = value; }
        }

        internal virtual TextBox txt80GGACash
        {
            get { return _txt80GGACash; }
            set { _txt80GGACash = value; }
        }

        internal virtual TextBox txt80GGAEligibleDon
        {
            get { return _txt80GGAEligibleDon; }
            set { _txt80GGAEligibleDon = value; }
        }

        internal virtual TextBox txt80GGADonation
        {
            get { return _txt80GGADonation; }
            set { _txt80GGADonation = value; }
        }

        internal virtual Label Label269
        {
            get { return _Label269; }
            set { _Label269 = value; }
        }

        /// <summary>
        /// Wiring mirrors spr80RA. EditChange recomputes the totals and the two combined donation
        /// boxes, and Enter and Leave pass the grid to SaveLoadGrid under the same key that spr80RA
        /// uses.
        /// </summary>
        internal virtual FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            set
            {
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= spr80GGA_Advance;
                    _spr80GGA.Change -= spr80GGA_Change;
                    _spr80GGA.EditChange -= spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown -= spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter -= spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave -= spr80GGA_Leave;
                }
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance += spr80GGA_Advance;
                    _spr80GGA.Change += spr80GGA_Change;
                    _spr80GGA.EditChange += spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown += spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter += spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave += spr80GGA_Leave;
                }
            }
        }

        /// <summary>
        /// Calculate_Totals sums rows 3 to 6 of this sheet and writes the results into row 12, two
        /// rows lower than the spr80RA totals.
        /// </summary>
        internal virtual SheetView spr80GGA_Sheet1
        {
            get { return _spr80GGA_Sheet1; }
            set { _spr80GGA_Sheet1 = value; }
        }

        internal virtual Label Label186
        {
            get { return _Label186; }
            set { _Label186 = value; }
        }

        internal virtual Label Label187
        {
            get { return _Label187; }
            set { _Label187 = value; }
        }

        /// <summary>
        /// Edits here run txtGrossAgri_TextChanged, which recomputes net agricultural income from
        /// gross, expenditure and unabsorbed income. This box's own value is not an input to that
        /// formula.
        /// </summary>
        internal virtual TextBox txtNetAgriIncRelateToRule7
        {
            get { return _txtNetAgriIncRelateToRule7; }
            set
            {
                if (_txtNetAgriIncRelateToRule7 != null)
                    _txtNetAgriIncRelateToRule7.TextChanged -= txtGrossAgri_TextChanged;
                _txtNetAgriIncRelateToRule7 = value;
                if (_txtNetAgriIncRelateToRule7 != null)
                    _txtNetAgriIncRelateToRule7.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label188
        {
            get { return _Label188; }
            set { _Label188 = value; }
        }

        /// <summary>
        /// Changes here run txtInterestExmptIncome_TextChanged, the handler shared by the
        /// exempt-income boxes.
        /// </summary>
        internal virtual TextBox txtExemptPass
        {
            get { return _txtExemptPass; }
            set
            {
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged -= txtInterestExmptIncome_TextChanged;
                _txtExemptPass = value;
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        /// <summary>
        /// The handler is attached twice, so each text change runs it twice. The two removals in
        /// the first branch detach both copies when the control is replaced.
        /// </summary>
        internal virtual TextBox txtExemptDTAA
        {
            get { return _txtExemptDTAA; }
            set
            {
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged -= txtInterestExmptIncome_TextChanged;
                    _txtExemptDTAA.TextChanged -= txtInterestExmptIncome_TextChanged;
                }
                _txtExemptDTAA = value;
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged += txtInterestExmptIncome_TextChanged;
                    _txtExemptDTAA.TextChanged += txtInterestExmptIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// Change and ComboCloseUp are wired alongside the focus events. Enter and Leave copy row
        /// 2, column 1 of this sheet into txtExemptDTAA.
        /// </summary>
        internal virtual FpSpread sprEmtDTAA
        {
            get { return _sprEmtDTAA; }
            set
            {
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change -= sprEmtDTAA_Change;
                    _sprEmtDTAA.ComboCloseUp -= sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave -= sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter -= sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown -= sprEmtDTAA_MouseDown;
                }
                _sprEmtDTAA = value;
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change += sprEmtDTAA_Change;
                    _sprEmtDTAA.ComboCloseUp += sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave += sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter += sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown += sprEmtDTAA_MouseDown;
                }
            }
        }

        internal virtual SheetView sprEmtDTAA_Sheet1
        {
            get { return _sprEmtDTAA_Sheet1; }
            set { _sprEmtDTAA_Sheet1 = value; }
        }

        internal virtual Label Label189
        {
            get { return _Label189; }
            set { _Label189 = value; }
        }

        /// <summary>
        /// Only focus and mouse events are wired. Enter and Leave each add cells of this grid onto
        /// the running total in txtISchEITotal.
        /// </summary>
        internal virtual FpSpread sprEIagri
        {
            get { return _sprEIagri; }
            set
            {
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave -= sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter -= sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown -= sprEIagri_MouseDown;
                }
                _sprEIagri = value;
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave += sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter += sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown += sprEIagri_MouseDown;
                }
            }
        }

        internal virtual SheetView sprEIagri_Sheet1
        {
            get { return _sprEIagri_Sheet1; }
            set { _sprEIagri_Sheet1 = value; }
        }

        internal virtual Label Label193
        {
            get { return _Label193; }
            set { _Label193 = value; }
        }

        /// <summary>
        /// Advance and Change both total the first five rows of column 1 into txtOtherExemptIncome,
        /// so either event refreshes that box.
        /// </summary>
        internal virtual FpSpread sprOtherExemptDetails
        {
            get { return _sprOtherExemptDetails; }
            set
            {
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance -= sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change -= sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave -= sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter -= sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown -= sprOtherExemptDetails_MouseDown;
                }
                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change += sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave += sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter += sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown += sprOtherExemptDetails_MouseDown;
                }
            }
        }

        internal virtual SheetView sprOtherExemptDetails_Sheet1
        {
            get { return _sprOtherExemptDetails_Sheet1; }
            set { _sprOtherExemptDetails_Sheet1 = value; }
        }

        /// <summary>
        /// This box feeds txtInterestExmptIncome_TextChanged. Every computed write to net
        /// agricultural income, including those made inside txtGrossAgri_TextChanged, therefore
        /// triggers that handler as well.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get { return _txtNetAgriIncome; }
            set
            {
                if (_txtNetAgriIncome != null)
                    _txtNetAgriIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                    _txtNetAgriIncome.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        internal virtual Label Label194
        {
            get { return _Label194; }
            set { _Label194 = value; }
        }

        /// <summary>
        /// Unabsorbed income is one of the three inputs of txtGrossAgri_TextChanged. Loading it
        /// from the prior year immediately refreshes the net figure.
        /// </summary>
        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get { return _txtUnabsorbedAgriIncome; }
            set
            {
                if (_txtUnabsorbedAgriIncome != null)
                    _txtUnabsorbedAgriIncome.TextChanged -= txtGrossAgri_TextChanged;
                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                    _txtUnabsorbedAgriIncome.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label359
        {
            get { return _Label359; }
            set { _Label359 = value; }
        }

        /// <summary>
        /// Expenditure is subtracted from gross in txtGrossAgri_TextChanged. Writes here from
        /// Calculate_ESS, Calculate_Gross_Agri and LoadConnection therefore also recompute the net
        /// box.
        /// </summary>
        internal virtual TextBox txtExpenditureIncome
        {
            get { return _txtExpenditureIncome; }
            set
            {
                if (_txtExpenditureIncome != null)
                    _txtExpenditureIncome.TextChanged -= txtGrossAgri_TextChanged;
                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                    _txtExpenditureIncome.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label360
        {
            get { return _Label360; }
            set { _Label360 = value; }
        }

        internal virtual Label Label361
        {
            get { return _Label361; }
            set { _Label361 = value; }
        }

        internal virtual Label Label438
        {
            get { return _Label438; }
            set { _Label438 = value; }
        }

        internal virtual TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            set { _txtISchEITotal = value; }
        }

        /// <summary>
        /// As with txtExemptDTAA, the handler is attached twice and removed twice. This box is read
        /// back as the "other exempt" part of txtInterestExmptIncome by txtGrossAgri_TextChanged,
        /// loadAgriDtls and Calculate_Gross_Agri.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get { return _txtOtherExemptIncome; }
            set
            {
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                    _txtOtherExemptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                }
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
                    _txtOtherExemptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// Writing gross income recomputes net agricultural income and the total exempt income
        /// through txtGrossAgri_TextChanged.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get { return _txtGrossAgri; }
            set
            {
                if (_txtGrossAgri != null)
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        /// <summary>
        /// txtInterestExmptIncome_TextChanged is attached to this box as well as to the boxes that
        /// feed it.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get { return _txtInterestExmptIncome; }
            set
            {
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        internal virtual Label Label439
        {
            get { return _Label439; }
            set { _Label439 = value; }
        }

        internal virtual GroupBox grbITRDetails
        {
            get { return _grbITRDetails; }
            set { _grbITRDetails = value; }
        }

        internal virtual TextBox txtSalRemrtnToPartnerFirm
        {
            get { return _txtSalRemrtnToPartnerFirm; }
            set { _txtSalRemrtnToPartnerFirm = value; }
        }

        internal virtual Label lbl44AESal
        {
            get { return _lbl44AESal; }
            set { _lbl44AESal = value; }
        }

        /// <summary>
        /// Click is wired to btnITRDetails_Click. The neighbouring txtITRDetails box is written by
        /// RuncheckConditions and Calculate_Totals.
        /// </summary>
        internal virtual Button btnITRDetails
        {
            get { return _btnITRDetails; }
            set
            {
                if (_btnITRDetails != null)
                    _btnITRDetails.Click -= btnITRDetails_Click;
                _btnITRDetails = value;
                if (_btnITRDetails != null)
                    _btnITRDetails.Click += btnITRDetails_Click;
            }
        }

        internal virtual TextBox txtITRDetails
        {
            get { return _txtITRDetails; }
            set { _txtITRDetails = value; }
        }
        #endregion

        #region Events
        /// <summary>
        /// Fills the agricultural fields only when a schedule record exists and its ItRetAgrProCode
        /// is "2"; otherwise the boxes keep what they held. Each assignment fires the TextChanged
        /// handlers wired in the setters, so net income is recomputed while inputs are still
        /// arriving. The explicit net line settles it once all three inputs are in. Example: gross
        /// 50000, expenditure 8000 and unabsorbed 2000 give net 40000, and 1500 of other exempt
        /// income makes the exempt total 41500.
        /// </summary>
        private void loadAgriDtls()
        {
            var argAgriDtls = V_Agriculture.SchD_Read(ITRParameter.ClientCode,ITRParameter.AssessmentYear);
            if (argAgriDtls != null && argAgriDtls.ItRetAgrProCode == "2")
            {
                this.txtGrossAgri.Text = Convert.ToString(V_Agriculture.SchD_UpdateTotal(ITRParameter.ClientCode, ITRParameter.AssessmentYear));
                // Expenditure is the sum of the record fields ItRetAgrProOthRul7d and
                // ItRetAgrProLocAUsedAnl, e.g. 6000 + 2000 shown as 8000.
                this.txtExpenditureIncome.Text = Convert.ToString(argAgriDtls.ItRetAgrProOthRul7d+ argAgriDtls.ItRetAgrProLocAUsedAnl);
                this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(argAgriDtls.ItRetAgrProNetResult);
                this.txtUnabsorbedAgriIncome.Text = Convert.ToString(Old_Form_Unabsorbed_agri_income_details(ITRParameter.ClientCode));
                this.txtNetAgriIncome.Text = Convert.ToString(Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtGrossAgri.Text)) - (Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtExpenditureIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtUnabsorbedAgriIncome.Text))));
                // Other exempt income is recalculated from the first five rows of
                // sprOtherExemptDetails rather than read from storage.
                this.txtOtherExemptIncome.Text = Convert.ToString(AnyNO_Exempted_Income());
                this.txtInterestExmptIncome.Text = Convert.ToString(Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtNetAgriIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtOtherExemptIncome.Text)));
            }
        }

        /// <summary>
        /// Works out unabsorbed agricultural income carried from the previous assessment year,
        /// taken as SavedData.ASSESSMENT_YEAR minus one. It returns 0 when no filing-type record
        /// exists or the type is "New ITR". Otherwise it uses the older result record when present
        /// and falls back to the filing-details record. The final return gives a non-zero figure
        /// only through the Notes parse. The argument is used only for the filing-type lookup; the
        /// two later reads use ITRParameter.ClientCode.
        /// </summary>
        private double Old_Form_Unabsorbed_agri_income_details(int argClientCode)
        {
            double OldReturnUnabsorbed_agri_income_details = 0.0d;
            var argDt = V_FormsRead.Read_ClientAYFillingType(argClientCode,Utility.ConvertToString((Utility.ConvertToInteger(SavedData.ASSESSMENT_YEAR) - 1)));
            if (argDt != null)
            {
                if (argDt.FillingType == "New ITR")
                {
                }
                else
                {
                    var dtOldITF = V_FormsRead.Read_ITR_Filing_Details(ITRParameter.ClientCode,Utility.ConvertToString((Utility.ConvertToInteger(SavedData.ASSESSMENT_YEAR)-1)));
                    var dtOldResult = V_ClientRead.Read_Client_IT_Result_Old_Employee(ITRParameter.ClientCode,Utility.ConvertToString((Utility.ConvertToInteger(SavedData.ASSESSMENT_YEAR) - 1)));
                    //Applying On Old Client 
                    if (dtOldResult != null)
                    {
                        // Order of checks in the older-result branch: code "1" gives 0, then a
                        // zero AdjustedAgi with total income at or below zero gives 0, then a zero
                        // AdjustedAgi otherwise returns Interest. Only a non-zero AdjustedAgi goes
                        // on to the Notes parse.
                        if (dtOldResult.ITRetAgrProCode == "1")
                        {
                            return 0.0d;
                        }
                        if (Utility.ConvertToInteger(dtOldResult.AdjustedAgi) == 0 && Utility.ConvertToInteger(dtOldResult.TotalInc) <= 0)
                        {
                            return 0.0d;
                        }
                        if (Utility.ConvertToInteger(dtOldResult.AdjustedAgi) == 0)
                        {
                            return Convert.ToDouble(dtOldResult.Interest);
                        }
                        // Takes the text between the first "((" and the first "))" as the amount.
                        // Example: Notes "carry ((12500)) fwd" has "((" at index 6 and "))" at 13,
                        // so Substring(8, 13 - 6 - 2 = 5) yields "12500". Without both markers the
                        // method returns 0.
                        if (dtOldResult.Notes.Contains("((") && dtOldResult.Notes.Contains("))"))
                        {
                            OldReturnUnabsorbed_agri_income_details = Utility.ConvertToDouble(dtOldResult.Notes.Substring(dtOldResult.Notes.IndexOf("((") + 2, dtOldResult.Notes.IndexOf("))") - dtOldResult.Notes.IndexOf("((") - 2));
                        }
                        else
                        {
                            return 0.0d;
                        }
                    }
                    else
                    {
                        //Applying on Other Client 
                        if (dtOldITF == null)
                        {
                            // Filing-details fallback. No record gives 0, and the checks below
                            // then run in order: a matching ITR_TYPE string or an "Agriculture"
                            // income type gives 0, a non-zero ItRes returns TOTAL_INCOME, then the
                            // Notes markers are tried, and finally a zero AGIADJ returns INTEREST.
                            return 0.0d;
                        }
                        if (dtOldITF.ITR_TYPE == "ITR 1' , 'ITR 3' , 'ITR 5' , 'ITR 6")
                        {
                            return 0.0d;
                        }
                        if (dtOldITF.INCOME_TYPE == "Agriculture")
                        {
                            return 0.0d;
                        }
                        if (dtOldITF.ItRes != Utility.ConvertToDecimal(0))
                        {
                            return Utility.ConvertToDouble(dtOldITF.TOTAL_INCOME);
                        }
                        if (dtOldITF.Notes.Contains("((") && dtOldITF.Notes.Contains("))"))
                        {
                            // Same "((...))" extraction as the older-result branch, applied to the
                            // filing-details notes. It is tried before the AGIADJ check, so
                            // bracketed notes take precedence even when AGIADJ is zero.
                            OldReturnUnabsorbed_agri_income_details = Utility.ConvertToDouble(dtOldITF.Notes.Substring(dtOldITF.Notes.IndexOf("((") + 2, dtOldITF.Notes.IndexOf("))") - dtOldITF.Notes.IndexOf("((") - 2));
                        }
                        else if (dtOldITF.AGIADJ == Utility.ConvertToDecimal(0))
                        {
                            return Utility.ConvertToDouble(dtOldITF.INTEREST);
                        }
                        else
                        {
                            return 0.0d;
                        }
                    }
                }
            }
            return OldReturnUnabsorbed_agri_income_details;
        }
        /// <summary>
        /// Delegates straight to Runsaveformdata.
        /// </summary>
        private void AutoSave()
        {
            Runsaveformdata();
        }
        /// <summary>
        /// Both sheets are set to 10 rows before DataintoGrid fills them, and both are loaded under
        /// the same key, this.Name + "Spread". The agricultural boxes are loaded next, and the
        /// schedule EI read is then handed to tooltextBox together with txtExpenditureIncome.
        /// </summary>
        private void LoadConnection()
        {
            spr80RA_Sheet1.RowCount = 10;
            LoadandSaveFuntion savedLate = new LoadandSaveFuntion();
            savedLate.DataintoGrid(this.spr80RA_Sheet1, this.Name, this.Name + "Spread");
            spr80GGA_Sheet1.RowCount = 10;
            LoadandSaveFuntion savedGGA = new LoadandSaveFuntion();
            savedGGA.DataintoGrid(this.spr80GGA_Sheet1, this.Name, this.Name + "Spread");
            loadAgriDtls();
            // Runs after loadAgriDtls, so anything tooltextBox places in txtExpenditureIncome
            // comes after the expenditure loadAgriDtls computed. Any change there re-runs
            // txtGrossAgri_TextChanged.
            var _read1 = V_ITRFormFourAP_AmtDetails.Schedule_EI_Read(ITRParameter.ClientCode, ITRParameter.AssessmentYear, "1");
            Convertdatatotextbox _convertdata = new Convertdatatotextbox();
            _convertdata.tooltextBox(txtExpenditureIncome, _read1, 2, 4, "EI");
        }

        /// <summary>
        /// The order matters. RuncheckConditions reads the values LoadConnection put into the grids
        /// and boxes, and the save runs only after the calculations have written their results.
        /// </summary>
        public void RunAgriloss()
        {
            LoadConnection();
            RuncheckConditions();
            ITRSave objsave1 = new ITRSave();
            objsave1.Runsaveformdata();
            // Rows.Add(index, count) inserts 100 rows at the current end, so a sheet loaded with
            // 10 rows ends up with 110. A sheet already holding 100 or more rows is left alone.
            if (spr80RA.ActiveSheet.Rows.Count < 100)
                spr80RA.ActiveSheet.Rows.Add(spr80RA.ActiveSheet.Rows.Count, 100);
            if (spr80GGA.ActiveSheet.Rows.Count < 100)
                spr80GGA.ActiveSheet.Rows.Add(spr80GGA.ActiveSheet.Rows.Count, 100);
        }

        /// <summary>
        /// Runs the calculation steps in sequence and checks EmailUtill.errorMsg after each one,
        /// passing the step's label and a code from "5" to "9". A true result stops the remaining
        /// steps. When it finds agricultural data, Calculate_Gross_Agri runs after Calculate_ESS
        /// and rewrites expenditure, the Rule 7 net and net income, so its values are the ones left
        /// on the form.
        /// </summary>
        public void RuncheckConditions()
        {
            Remove_Additional_Rows(spr80RA_Sheet1);
            if (EmailUtill.errorMsg(this.Name, "RuncheckConditions", "Remove_Additional_Rows(spr80RA_Sheet1)", "5"))
            {
                return;
            }

            Remove_Additional_Rows(spr80GGA_Sheet1);
            if (EmailUtill.errorMsg(this.Name, "RuncheckConditions", "Remove_Additional_Rows(spr80GGA_Sheet1)", "6"))
            {
                return;
            }

            Calculate_Totals();
            if (EmailUtill.errorMsg(this.Name, "RuncheckConditions", "Calculate_Totals() ", "7"))
            {
                return;
            }

            Calculate_ESS();
            if (EmailUtill.errorMsg(this.Name, "RuncheckConditions", "Calculate_ESS() ", "8"))
            {
                return;
            }

            Calculate_Gross_Agri();
            if (EmailUtill.errorMsg(this.Name, "RuncheckConditions", "Calculate_ESS() ", "9"))
            {
                return;
            }

            // Replaces the loss figure Calculate_Totals put in txtITRDetails with a sentence that
            // quotes the current unabsorbed agricultural income in brackets.
            txtITRDetails.Text = "If Unabsorbed agricultural income relates to any previous year(s) other than 2023-24. then mention here-(" + this.txtUnabsorbedAgriIncome.Text + ") ";
        }

        /// <summary>
        /// Deducts from the Rule 7 net figure using a threshold set by ITRParameter.RA1: 1000 when
        /// it is "33AB", otherwise 250. An expenditure at or above the threshold is subtracted in
        /// full and the expenditure box is cleared; a smaller one is ignored and the threshold
        /// itself is subtracted. Example with RA1 not "33AB" and a Rule 7 net of 10000: expenditure
        /// 400 leaves 9600 and an empty box, while expenditure 100 leaves 9750. Exceptions are
        /// logged through ErrorLogSection.
        /// </summary>
        private void Calculate_ESS()
        {
            try
            {
                double _ESSAmount = Utility.ConvertToDouble(this.txtExpenditureIncome.Text);
                if (ITRParameter.RA1 == "33AB")
                {
                    if (_ESSAmount >= 1000)
                    {
                        this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(Convert.ToDouble(this.txtNetAgriIncRelateToRule7.Text) - (Convert.ToDouble(this.txtExpenditureIncome.Text)));
                        this.txtExpenditureIncome.Text = "";
                    }
                    else
                    {
                        this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(Convert.ToDouble(this.txtNetAgriIncRelateToRule7.Text) - 1000);
                    }
                }
                else
                {
                    if (_ESSAmount >= 250)
                    {
                        this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(Convert.ToDouble(this.txtNetAgriIncRelateToRule7.Text) - (Convert.ToDouble(this.txtExpenditureIncome.Text)));
                        this.txtExpenditureIncome.Text = "";
                    }
                    else
                    {
                        this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(Convert.ToDouble(this.txtNetAgriIncRelateToRule7.Text) - 250);
                    }
                }

                // Net income is recomputed here from the boxes as the branch above left them.
                this.txtNetAgriIncome.Text = Convert.ToString(Convert.ToDouble(this.txtGrossAgri.Text) - (Convert.ToDouble(this.txtExpenditureIncome.Text) + Convert.ToDouble(this.txtUnabsorbedAgriIncome.Text)));
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection(this.Name, "Calculate_ESS", "Calculate_ESS");
            }
        }

        /// <summary>
        /// Totals the two donation grids and fills the summary boxes, but only while keyboard focus
        /// is inside spr80RA. Called at any other time, for example from sprEmtDTAA_Leave, it
        /// returns without changing anything. Both grids are summed over rows 3 to 6, columns 1 to
        /// 6, and failures are logged through ErrorLogSection.
        /// </summary>
        private void Calculate_Totals()
        {
            if (!this.spr80RA.ContainsFocus)
                return;
            int _iRow;
            int _iCol;
            int _iCnt;
            double _iloss;
            double _iExempted;
            double _iRestricted;
            double _iTaxLible;
            double _iOthMode;
            double _iCash;
            try
            {
                int _ic;
                double _lxC;
                {
                    var withBlock = this.spr80RA_Sheet1;
                    _iloss = 0.0d;
                    _iRestricted = 0.0d;
                    _iTaxLible = 0.0d;
                    _iOthMode = 0.0d;
                    _iCash = 0.0d;
                    _iExempted = 0.0d;
                    _ic = 3;
                    // For spr80RA, column 1 accumulates as loss, column 2 as exempted, 3 as
                    // restricted, 4 as tax-liable, 5 as other mode and 6 as cash. Cell text is
                    // parsed with Utility.ConvertToDouble.
                    while (_ic <= 6)
                    {
                        _iRow = _ic;
                        _iloss = _iloss + Utility.ConvertToDouble(withBlock.Cells[_iRow, 1].Text);
                        _iExempted = _iExempted + Utility.ConvertToDouble(withBlock.Cells[_iRow, 2].Text);
                        _iRestricted = _iRestricted + Utility.ConvertToDouble(withBlock.Cells[_iRow, 3].Text);
                        _iTaxLible = _iTaxLible + Utility.ConvertToDouble(withBlock.Cells[_iRow, 4].Text);
                        _iOthMode = _iOthMode + Utility.ConvertToDouble(withBlock.Cells[_iRow, 5].Text);
                        _iCash = _iCash + Utility.ConvertToDouble(withBlock.Cells[_iRow, 6].Text);
                        _ic += 1;
                    }

                    // The loss total is reduced by the same RA1-dependent amount that
                    // Calculate_ESS uses. Example: column 1 holding 100, 200, 0 and 50 sums to
                    // 350, so with RA1 not "33AB" row 10 shows 100.
                    if (ITRParameter.RA1 == "33AB")
                    {
                        _iloss = _iloss - 1000;
                    }
                    else
                    {
                        _iloss = _iloss - 250;
                    }

                    txtITRDetails.Text = _iloss.ToString();
                    _lxC = 9.0d;
                    // The spr80RA totals always land in row 10 (9 + 1). The four summary boxes
                    // take the other-mode, cash, tax-liable and restricted totals.
                    _iRow = 9 + 1;
                    withBlock.Cells[_iRow, 1].Text = _iloss.ToString();
                    withBlock.Cells[_iRow, 2].Text = _iExempted.ToString();
                    withBlock.Cells[_iRow, 3].Text = _iRestricted.ToString();
                    withBlock.Cells[_iRow, 4].Text = _iTaxLible.ToString();
                    withBlock.Cells[_iRow, 5].Text = _iOthMode.ToString();
                    withBlock.Cells[_iRow, 6].Text = _iCash.ToString();
                    this.txt80RAOthMode.Text = Convert.ToString(_iOthMode);
                    this.txt80RACash.Text = Convert.ToString(_iCash);
                    this.txt80RAEligibleDon.Text = Convert.ToString(_iTaxLible);
                    this.txt80RADonation.Text = Convert.ToString(_iRestricted);
                    _iCol = 2;
                    double loopTo = _iCol;
                    // Searches column 0 of the rows after the totals row for "total". The ternary
                    // always picks CompareMethod.Text, so the match ignores case. _iRow is reused
                    // to hold InStr's 1-based character position, or 0 when absent. The second
                    // pass therefore reads row 0 + 2, and a found position becomes the base row
                    // for the copy below.
                    for (_ic = 1; _ic <= loopTo; _ic++)
                    {
                        _iRow = Strings.InStr(Utility.ConvertToString(withBlock.Cells[_iRow + _ic, 0].Text), "total", (Microsoft.VisualBasic.CompilerServices.Conversions.ToString(1) == "1")?CompareMethod.Text : CompareMethod.Binary);
                        if (_iRow > 0)
                            break;
                    }

                    // When "total" was found, the totals are copied into the _ic rows after that
                    // base row. _ic is the pass (1 or 2) on which the match occurred.
                    if (_iRow > 0)
                    {
                        _iCol = _ic;
                        double loopTo1 = _iCol;
                        for (_ic = 1; _ic <= loopTo1; _ic++)
                        {
                            withBlock.Cells[_iRow + _ic, 1].Text = _iloss.ToString();
                            withBlock.Cells[_iRow + _ic, 2].Text = _iExempted.ToString();
                            withBlock.Cells[_iRow + _ic, 3].Text = _iRestricted.ToString();
                            withBlock.Cells[_iRow + _ic, 4].Text = _iTaxLible.ToString();
                            withBlock.Cells[_iRow + _ic, 5].Text = _iOthMode.ToString();
                            withBlock.Cells[_iRow + _ic, 6].Text = _iCash.ToString();
                        }
                    }
                }

                _iCnt = 11;
                _lxC = 11.0d;
                _iRow = Convert.ToInt32(11 + 1);
                {
                    var withBlock1 = spr80GGA_Sheet1;
                    _iOthMode = 0.0d;
                    _iCash = 0.0d;
                    _iloss = 0.0d;
                    _iTaxLible = 0.0d;
                    _iRestricted = 0.0d;
                    _iExempted = 0.0d;
                    // In spr80GGA, column 1 feeds _iExempted and column 2 feeds _iloss. Row 12
                    // then receives _iloss in column 1 and _iExempted in column 2, so those two
                    // sums trade columns. No threshold is subtracted for this grid.
                    _ic = 3;
                    while (_ic <= 6)
                    {
                        _iRow = _ic;
                        _iExempted = _iExempted + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 1].Text);
                        _iloss = _iloss + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 2].Text);
                        _iRestricted = _iRestricted + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 3].Text);
                        _iTaxLible = _iTaxLible + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 4].Text);
                        _iOthMode = _iOthMode + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 5].Text);
                        _iCash = _iCash + Utility.ConvertToDouble(withBlock1.Cells[_iRow, 6].Text);
                        _ic += 1;
                    }

                    // The totals row is _iCnt (11) + 1, giving row 12.
                    _iCol = _iCnt;
                    _lxC = Convert.ToDouble(_iCnt);
                    _iRow = Convert.ToInt32(_iCnt + 1);
                    withBlock1.Cells[_iRow, 1].Text = _iloss.ToString();
                    withBlock1.Cells[_iRow, 2].Text = _iExempted.ToString();
                    withBlock1.Cells[_iRow, 3].Text = _iRestricted.ToString();
                    withBlock1.Cells[_iRow, 4].Text = _iTaxLible.ToString();
                    withBlock1.Cells[_iRow, 5].Text = _iOthMode.ToString();
                    withBlock1.Cells[_iRow, 6].Text = _iCash.ToString();
                    this.txt80GGAOthMode.Text = Convert.ToString(_iOthMode);
                    this.txt80GGACash.Text = Convert.ToString(_iCash);
                    this.txt80GGAEligibleDon.Text = Convert.ToString(_iTaxLible);
                    this.txt80GGADonation.Text = Convert.ToString(_iRestricted);
                    _iCol = 2;
                    double loopTo2 = _iCol;
                    // Same "total" search and copy as for spr80RA, this time starting from row 12.
                    for (_ic = 1; _ic <= loopTo2; _ic++)
                    {
                        _iRow = Strings.InStr(Utility.ConvertToString(withBlock1.Cells[_iRow + _ic, 0].Text), "total", (Microsoft.VisualBasic.CompilerServices.Conversions.ToString(1) == "1")?CompareMethod.Text : CompareMethod.Binary);
                        if (_iRow > 0)
                            break;
                    }

                    if (_iRow > 0)
                    {
                        _iCol = _ic;
                        double loopTo3 = _iCol;
                        for (_ic = 1; _ic <= loopTo3; _ic++)
                        {
                            withBlock1.Cells[_iRow + _ic, 1].Text = _iloss.ToString();
                            withBlock1.Cells[_iRow + _ic, 2].Text = _iExempted.ToString();
                            withBlock1.Cells[_iRow + _ic, 3].Text = _iRestricted.ToString();
                            withBlock1.Cells[_iRow + _ic, 4].Text = _iTaxLible.ToString();
                            withBlock1.Cells[_iRow + _ic, 5].Text = _iOthMode.ToString();
                            withBlock1.Cells[_iRow + _ic, 6].Text = _iCash.ToString();
                        }
                    }
                }

                // Combines both grids: the restricted totals go into txtAmtDonationD and the
                // tax-liable totals into txtTotalDonations, e.g. 3000 + 2000 shown as 5000.
                this.txtAmtDonationD.Text = Convert.ToString(Convert.ToDouble(this.txt80RADonation.Text) + Convert.ToDouble(this.txt80GGADonation.Text));
                this.txtTotalDonations.Text = Convert.ToString(Convert.ToDouble(this.txt80RAEligibleDon.Text) + Convert.ToDouble(this.txt80GGAEligibleDon.Text));
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection(this.Name, "Calculate_Totals", "Calculate_Totals");
            }
        }

        /// <summary>
        /// Recomputes the agricultural income fields from the schedule record. It saves the form
        /// first and then proceeds only if both the current-year admin calculation and
        /// V_Agriculture.liaSchDItRetAgr exist; otherwise every box is left untouched. Costs,
        /// incomes and Rule 7 amounts are trimmed and parsed from the record and combined into
        /// several candidate net figures. ITRParameter.Otherthen100 picks which figure reaches the
        /// form.
        /// </summary>
        private void Calculate_Gross_Agri()
        {
            ITRSave objsave = new ITRSave();
            objsave.Runsaveformdata();
            USP_R_List_IT_Agricultur_ITRSchEIASCY_New_ARAYFixed_Result objRead;
            double agriculture = 0.0d;
            var objSearch = V_Agriculture.Read_Admin_Calced_PT_JSON_Only_Current_Ay(ITRParameter.ClientCode, ITRParameter.AssessmentYear, "1", "2");
            if (objSearch != null)
            {

                objRead = objSearch;
                Convert_Spread_Data_To_Agri_Others.S3_ReadSchAgri(ITRParameter.ClientCode, ITRParameter.AssessmentYear);
                double lTotalCostAgri1;
                double lTotalCostAgri2;
                double lTotalCost1Agr3;
                double lTotalCost1Agr4;
                double lTotalCost2Agr5;
                double lTotalCost2Agr6;
                double lTotalCost1;
                double lTotalCost2;
                double lTotalIncomeAgri1;
                double lTotalIncomeAgri2;
                double lTotalIncomeAgri3;
                double lTotalIncomeAgri4;
                double lTotalIncomeAgri5;
                double lTotalIncomeAgri6;
                double lTotalIncome1;
                double lTotalIncome2;
                double ltotIncome;
                double lSchRaCRoparaA;
                double lSchRaCRoparCAgr;
                double lSchRaCRoparAMultiply10;
                double lNetAgri1;
                double lNetAgri2;
                double lNetAgri3;
                double lNetAgri4;
                double lNetAgri5;
                double lNetAgri6;
                double lAgr1;
                double lAgr2;
                V_ValueAssing.IIf(Information.IsNumeric(Strings.Trim(objRead.TotAgricultIncome)), (double)Utility.ConvertToDouble(Strings.Trim(objRead.TotAgricultIncome)), ((double)Utility.ConvertToDouble(Strings.Trim(objRead.TotAgricultIncome))));
                lTotalCostAgri1 = 0.0d;
                lTotalCostAgri2 = 0.0d;
                lTotalCost1Agr3 = 0.0d;
                lTotalCost1Agr4 = 0.0d;
                lTotalCost2Agr5 = 0.0d;
                lTotalCost2Agr6 = 0.0d;
                lTotalCost1 = 0.0d;
                lTotalCost2 = 0.0d;
                lTotalIncomeAgri1 = 0.0d;
                lTotalIncomeAgri2 = 0.0d;
                lTotalIncomeAgri3 = 0.0d;
                lTotalIncomeAgri4 = 0.0d;
                lTotalIncomeAgri5 = 0.0d;
                lTotalIncomeAgri6 = 0.0d;
                lTotalIncome1 = 0.0d;
                lTotalIncome2 = 0.0d;
                ltotIncome = 0.0d;
                lSchRaCRoparaA = 0.0d;
                lSchRaCRoparCAgr = 0.0d;
                lSchRaCRoparAMultiply10 = 0.0d;
                lNetAgri1 = 0.0d;
                lNetAgri2 = 0.0d;
                lNetAgri3 = 0.0d;
                lNetAgri4 = 0.0d;
                lNetAgri5 = 0.0d;
                lNetAgri6 = 0.0d;
                lAgr1 = 0.0d;
                lAgr2 = 0.0d;
                {
                    var withBlock = V_Agriculture.liaSchDItRetAgr;
                    if (withBlock != null)
                    {
                        Convert_Spread_Data_To_Agri_Others.SECDtotGrossAgri();
                        agriculture = Convert.ToDouble(V_Agriculture.SchD_UpdateTotal(ITRParameter.ClientCode, ITRParameter.AssessmentYear));
                        lTotalCostAgri1 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProLandRevenueAssesseAmt));
                        lTotalCostAgri2 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProLocIndivTaxAmt));
                        lTotalCost1Agr3 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProLabourAmt));
                        lTotalCost1Agr4 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProCoKultAmt));
                        lTotalCost2Agr5 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProSeeds));
                        lTotalCost2Agr6 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProCoOthResAmt));
                        // Cost 1 sums ItRetAgrProLandRevenueAssesseAmt, ItRetAgrProLocIndivTaxAmt,
                        // ItRetAgrProLabourAmt and ItRetAgrProCoKultAmt. Cost 2 sums
                        // ItRetAgrProSeeds and ItRetAgrProCoOthResAmt.
                        lTotalCost1 = lTotalCostAgri1 + lTotalCostAgri2 + lTotalCost1Agr3 + lTotalCost1Agr4;
                        lTotalCost2 = lTotalCost2Agr5 + lTotalCost2Agr6;
                        lTotalIncomeAgri1 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProCSalePadyAmt));
                        lTotalIncomeAgri2 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProCSaleUplandAmt));
                        lTotalIncomeAgri3 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProPropCVal));
                        lTotalIncomeAgri4 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProCSaleOthResAmt));
                        lTotalIncomeAgri5 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProTanninPlant));
                        lTotalIncomeAgri6 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProOthCrop));
                        // Income 1 sums the four sale and value fields above. Income 2 sums
                        // ItRetAgrProTanninPlant and ItRetAgrProOthCrop.
                        lTotalIncome1 = lTotalIncomeAgri1 + lTotalIncomeAgri2 + lTotalIncomeAgri3 + lTotalIncomeAgri4;
                        lTotalIncome2 = lTotalIncomeAgri5 + lTotalIncomeAgri6;
                        ltotIncome = lTotalIncome1 + lTotalIncome2;
                        lSchRaCRoparaA = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrLocAgriRul7Amt));
                        lSchRaCRoparCAgr = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProOthRul7d));
                        lSchRaCRoparAMultiply10 = Utility.ConvertToDouble(Strings.Trim(withBlock.ItRetAgrProOthResRul7e));
                        //'Calculation
                        lNetAgri1 = ltotIncome - (lTotalCost1 + lTotalCost2 + lSchRaCRoparaA + lSchRaCRoparCAgr);
                        // Net 4 adds the ItRetAgrProOthResRul7e amount onto net 1. Example: income
                        // 130000 and costs 25000, with both Rule 7 deductions at 0, give net 1 of
                        // 105000, and a Rul7e value of 100 makes net 4 equal 105100.
                        lNetAgri2 = lSchRaCRoparAMultiply10;
                        lNetAgri3 = lNetAgri1 - lNetAgri2;
                        lNetAgri4 = lNetAgri1 + lNetAgri2;
                        // Split calculation: 10% of income group 1 after cost 1 and
                        // ItRetAgrLocAgriRul7Amt, plus all of group 2 after cost 2 and
                        // ItRetAgrProOthRul7d. Net 6 then adds ten times ItRetAgrProOthResRul7e.
                        // Example: (100000 - 20000 - 0) × 0.1 = 8000, plus 30000 - 5000 - 0 =
                        // 25000, gives 33000, and 100 × 10 raises net 6 to 34000.
                        lAgr1 = (lTotalIncome1 - lTotalCost1 - lSchRaCRoparaA) * 0.1d;
                        lAgr2 = lTotalIncome2 - lTotalCost2 - lSchRaCRoparCAgr;
                        lNetAgri5 = lAgr1 + lAgr2;
                        lNetAgri6 = lNetAgri5 + (lSchRaCRoparAMultiply10 * 10);
                        this.txtExpenditureIncome.Text = Convert.ToString(lTotalCost1 + lTotalCost2);
                        // This value is immediately replaced by the branch below: net 6 when
                        // Otherthen100 is true, otherwise net 4.
                        this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(lNetAgri1);
                        if (ITRParameter.Otherthen100 == true)
                            this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(lNetAgri6);
                        else
                            this.txtNetAgriIncRelateToRule7.Text = Convert.ToString(lNetAgri4);
                        // Prior-year unabsorbed income is reloaded here. Every write above has
                        // already triggered its TextChanged recomputation.
                        this.txtUnabsorbedAgriIncome.Text = Convert.ToString(Old_Form_Unabsorbed_agri_income_details(ITRParameter.ClientCode));
                        this.txtNetAgriIncome.Text = Convert.ToString(Convert.ToDouble(this.txtGrossAgri.Text) - (Convert.ToDouble(this.txtExpenditureIncome.Text) + Convert.ToDouble(this.txtUnabsorbedAgriIncome.Text)));
                        // With Otherthen100 set, the net box is replaced by the Rule 7 figure
                        // scaled by ItRetAgrProNetResAgr as a percentage, e.g. 34000 × 40 / 100 =
                        // 13600.
                        if (ITRParameter.Otherthen100 == true)
                        {
                            this.txtNetAgriIncome.Text = Convert.ToString(Convert.ToDouble(this.txtNetAgriIncRelateToRule7.Text) * Convert.ToDouble(Strings.Trim(withBlock.ItRetAgrProNetResAgr)) / 100);
                        }
                        // A negative net is raised to 0, except when net 6 prints as "0"; in that
                        // case the negative value stays.
                        if (Convert.ToDouble(Convert.ToDouble(this.txtNetAgriIncome.Text)) < 0)
                        {
                            if (Convert.ToString(lNetAgri6) != "0")
                                this.txtNetAgriIncome.Text = Convert.ToString(0.0d);
                        }
                        // The exempt total is net plus other exempt income, and txtISchEITotal
                        // sums expenditure, unabsorbed and net. Blanks count as zero through
                        // if_empty_val_chane_blank_to_zero.
                        this.txtInterestExmptIncome.Text = Convert.ToString(Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtNetAgriIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtOtherExemptIncome.Text)));
                        this.txtISchEITotal.Text = Convert.ToString(Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtExpenditureIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtUnabsorbedAgriIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtNetAgriIncome.Text)));
                        // Gross is filled from SchD_UpdateTotal only when the box is empty. That
                        // write fires txtGrossAgri_TextChanged, which rewrites txtNetAgriIncome
                        // and txtInterestExmptIncome with the plain gross-minus formula and so
                        // replaces the percentage and clamp results above.
                        if (this.txtGrossAgri.TextLength == 0)
                            this.txtGrossAgri.Text = Convert.ToString(agriculture);
                    }
                }
            }
        }

        /// <summary>
        /// Saves the form, then applies larger type. Calibri 13 goes to the main group boxes and
        /// text fields, and Calibri 11 to both grids. Most labels and the donation boxes copy
        /// spr80RA.Font, so those lines must follow the one that gives spr80RA its new font, or
        /// they would take its old one. Label1 copies spr80GGA.Font, and the two command buttons
        /// share an Ebrima 11 bold font.
        /// </summary>
        public void MakeFiscalYear13Font()
        {
            ITRSave objsave = new ITRSave();
            objsave.Runsaveformdata();
            Font _myFont = new Font("Calibri", 13, FontStyle.Regular);
            Lbl_Upper.Font = _myFont;
            txtb3a.Font = _myFont;
            grbITRDetails.Font = _myFont;
            txtPANNo.Font = _myFont;
            txtGenIncFromAgri.Font = _myFont;
            txtGrossAgri.Font = _myFont;
            grbBankdtls.Font = _myFont;
            txtExpenditureIncome.Font = _myFont;
            txtNetAgriIncRelateToRule7.Font = _myFont;
            lbl_Rule7.Font = _myFont;
            txtUnabsorbedAgriIncome.Font = _myFont;
            txtNetAgriIncome.Font = _myFont;
            txtOtherExemptIncome.Font = _myFont;
            txtExemptPass.Font = _myFont;
            txtExemptDTAA.Font = _myFont;
            txtISchEITotal.Font = _myFont;
            txtInterestExmptIncome.Font = _myFont;
            lblBank.Font = _myFont;
            lblBranch.Font = _myFont;
            lblIFSC.Font = _myFont;
            lblMICR.Font = _myFont;
            lblAccNo.Font = _myFont;
            txtAccountNo.Font = _myFont;
            txtBankIFSC.Font = _myFont;
            txtBankDetails.Font = _myFont;
            labelWellInfoTAI.Font = _myFont;
            lbl_Dtl.Font = _myFont;
            grb24AChapterVIA.Font = _myFont;
            Label_80JJ.Font = _myFont;
            Lbl_80JJAA.Font = _myFont;
            Label_80DDB.Font = _myFont;
            Label_80GGA.Font = _myFont;
            Label5.Font = _myFont;
            txtSalaryShareFromFirm.Font = _myFont;
            grb80GUE.Font = _myFont;
            Label13.Font = _myFont;
            spr80GGA.Font = new Font("Calibri", 11, FontStyle.Regular);
            Label_80GGC.Font = _myFont;
            Label_80GG.Font = _myFont;
            txtAmtDonationD.Font = _myFont;
            Label_80GGB.Font = _myFont;
            txtTotalDonations.Font = _myFont;
            spr80RA.Font = new Font("Calibri", 11, FontStyle.Regular);
            txt80GGACash.Font = spr80RA.Font;
            txt80GGADonation.Font = spr80RA.Font;
            txt80GGAEligibleDon.Font = spr80RA.Font;
            txt80GGAOthMode.Font = spr80RA.Font;
            txt80RACash.Font = spr80RA.Font;
            txt80RADonation.Font = spr80RA.Font;
            txt80RAEligibleDon.Font = spr80RA.Font;
            txt80RAOthMode.Font = spr80RA.Font;
            txtAmtDonationA.Font = spr80RA.Font;
            txtMode.Font = spr80RA.Font;
            txtEEPercent.Font = spr80RA.Font;
            Label1.Font = spr80GGA.Font;
            Label2.Font = spr80RA.Font;
            lbl_PvtSec.Font = spr80RA.Font;
            Label100.Font = spr80RA.Font;
            Label101.Font = spr80RA.Font;
            Label102.Font = spr80RA.Font;
            Label103.Font = spr80RA.Font;
            Label104.Font = spr80RA.Font;
            Label105.Font = spr80RA.Font;
            Label106.Font = spr80RA.Font;
            Label110.Font = spr80RA.Font;
            Label111.Font = spr80RA.Font;
            Label137.Font = spr80RA.Font;
            Label138.Font = spr80RA.Font;
            Label174.Font = spr80RA.Font;
            Label175.Font = spr80RA.Font;
            Label176.Font = spr80RA.Font;
            Label177.Font = spr80RA.Font;
            Label178.Font = spr80RA.Font;
            Label179.Font = spr80RA.Font;
            Label180.Font = spr80RA.Font;
            Label181.Font = spr80RA.Font;
            Label184.Font = spr80RA.Font;
            Label186.Font = spr80RA.Font;
            Label187.Font = spr80RA.Font;
            Label188.Font = spr80RA.Font;
            Label212.Font = spr80RA.Font;
            Label213.Font = spr80RA.Font;
            Label257.Font = spr80RA.Font;
            Label258.Font = spr80RA.Font;
            lbl_Bill.Font = spr80RA.Font;
            Label25.Font = spr80RA.Font;
            Label26.Font = spr80RA.Font;
            Label28.Font = spr80RA.Font;
            Label33.Font = spr80RA.Font;
            Label327.Font = spr80RA.Font;
            Label328.Font = spr80RA.Font;
            Label34.Font = spr80RA.Font;
            Label34X.Font = spr80RA.Font;
            Label39.Font = spr80RA.Font;
            Label39X.Font = spr80RA.Font;
            Label3X.Font = spr80RA.Font;
            Label4.Font = spr80RA.Font;
            Label40.Font = spr80RA.Font;
            Label40X.Font = spr80RA.Font;
            Label41.Font = spr80RA.Font;
            Label42.Font = spr80RA.Font;
            Label43.Font = spr80RA.Font;
            Label44.Font = spr80RA.Font;
            Label49.Font = spr80RA.Font;
            Label49X.Font = spr80RA.Font;
            Label5X.Font = spr80RA.Font;
            Label6.Font = spr80RA.Font;
            Label73.Font = spr80RA.Font;
            Label74.Font = spr80RA.Font;
            Label75.Font = spr80RA.Font;
            Label76.Font = spr80RA.Font;
            Label77.Font = spr80RA.Font;
            Label78.Font = spr80RA.Font;
            Label79.Font = spr80RA.Font;
            Label80.Font = spr80RA.Font;
            Label81.Font = spr80RA.Font;
            Label82.Font = spr80RA.Font;
            Label83.Font = spr80RA.Font;
            Label84.Font = spr80RA.Font;
            Label85.Font = spr80RA.Font;
            Label9.Font = spr80RA.Font;
            lblLeftPvtSec.Font = spr80RA.Font;
            lblMiddlePc.Font = spr80RA.Font;
            lblQAll.Font = spr80RA.Font;
            lblQualify.Font = spr80RA.Font;
            lblRohet.Font = spr80RA.Font;
            lblRsEnd.Font = spr80RA.Font;
            lblTop.Font = spr80RA.Font;
            grb80RA.Font = spr80RA.Font;
            grb80GGA.Font = spr80RA.Font;
            CmdDone.Font = new Font("Ebrima", 11, FontStyle.Bold);
            CmdPrevious.Font = CmdDone.Font;
            SSTab1.Font = new Font("Calibri", 11, FontStyle.Regular);
        }

        /// <summary>
        /// Recolours five group boxes with one fixed RGB value, but only when ITRParameter.theme is
        /// exactly "Standard". Any other theme leaves them as they are.
        /// </summary>
        public void MakeBackc()
        {
            if (!(ITRParameter.theme == "Standard"))
                return;

            var argBackcolor = System.Drawing.Color.FromArgb(192, 255, 255);
            var argControl = grbITRDetails;
            argControl.BackColor = argBackcolor;
            var argControl1 = grbBankdtls;
            argControl1.BackColor = argBackcolor;
            var argControl2 = grb24AChapterVIA;
            argControl2.BackColor = argBackcolor;
            var argControl3 = grb80GGA;
            argControl3.BackColor = argBackcolor;
            var argControl4 = grb80RA;
            argControl4.BackColor = argBackcolor;
        }

        /// <summary>
        /// Applies the same row padding as the end of RunAgriloss as a separate call, with errors
        /// logged rather than thrown.
        /// </summary>
        public void RunVoid_spr80ARowsAdd()
        {
            try
            {
                if (this.spr80RA.ActiveSheet.Rows.Count < 100)
                    this.spr80RA.ActiveSheet.Rows.Add(this.spr80RA.ActiveSheet.Rows.Count, 100);
                if (this.spr80GGA.ActiveSheet.Rows.Count < 100)
                    this.spr80GGA.ActiveSheet.Rows.Add(this.spr80GGA.ActiveSheet.Rows.Count, 100);
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection("frmITR6_26", "spr80RA_EditChange", "spr80ARowsAdd");
            }
        }

        private void sprOtherExemptDetails_Advance(object sender, AdvanceEventArgs e)
        {
            try
            {
                var withBlock = sprOtherExemptDetails_Sheet1;
                int lRow = 0;
                double agriTotal = 0.0d;
                int i = 1;
                while (i <= 5)
                {
                    lRow = Convert.ToInt32(i);
                    agriTotal=agriTotal+ if_empty_val_chane_blank_to_zero(withBlock.Cells[lRow - 1, 1].Text);
                    i += 1;
                }
                txtOtherExemptIncome.Text =Convert.ToString( agriTotal);
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection(this.Name, "sprOtherExemptDetails_Advance", "sprOtherExemptDetails_Advance");
            }
        }

        /// <summary>
        /// Computes the same total as the Advance handler, so a cell change also keeps
        /// txtOtherExemptIncome current. Failures are logged under the Advance handler's name.
        /// </summary>
        private void sprOtherExemptDetails_Change(object sender, ChangeEventArgs e)
        {
            try
            {
                var withBlock = sprOtherExemptDetails_Sheet1;
                int lRow = 0;
                double agriTotal = 0.0d;
                int i = 1;
                while (i <= 5)
                {
                    lRow = Convert.ToInt32(i);
                    agriTotal = agriTotal + if_empty_val_chane_blank_to_zero(withBlock.Cells[lRow - 1, 1].Text);
                    i += 1;
                }
                txtOtherExemptIncome.Text = Convert.ToString(agriTotal);
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection(this.Name, "sprOtherExemptDetails_Advance", "sprOtherExemptDetails_Advance");
            }
        }

        /// <summary>
        /// Calculate_Totals acts only while spr80RA holds focus. The second line copies row 2,
        /// column 1 of the DTAA sheet into txtExemptDTAA, converted by
        /// iif_string_empty_double_type.
        /// </summary>
        private void sprEmtDTAA_Leave(object sender, EventArgs e)
        {
            Calculate_Totals();
            this.txtExemptDTAA.Text = Convert.ToString(V_ValueAssing.iif_string_empty_double_type(this.sprEmtDTAA_Sheet1.Cells[2, 1].Text));
        }

        /// <summary>
        /// Identical to the Leave handler, so the DTAA box is refreshed both when focus arrives and
        /// when it leaves.
        /// </summary>
        private void sprEmtDTAA_Enter(object sender, EventArgs e)
        {
            Calculate_Totals();
            this.txtExemptDTAA.Text = Convert.ToString(V_ValueAssing.iif_string_empty_double_type(this.sprEmtDTAA_Sheet1.Cells[2, 1].Text));
        }

        /// <summary>
        /// First normalises txtISchEITotal through Conversion.Val, which keeps only a leading
        /// number: "12abc" becomes "12" and blank becomes "0". It then adds column 1 of rows 0 to 4
        /// onto that value. The total is not reset first, so each Leave adds the cells again: 1000
        /// with cells of 200 and 300 becomes 1500, and a second Leave makes it 2000.
        /// </summary>
        private void sprEIagri_Leave(object sender, EventArgs e)
        {
            double agriEmarks;
            var withBlock = sprEIagri_Sheet1;
            int lRow = 0;
            int lNoRow = Utility.ConvertToInteger(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(withBlock.RowCount));
            {
                var withBlock1 = txtISchEITotal;
                if (withBlock1 != null)
                    withBlock1.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString((double)(Conversion.Val(withBlock1.Text) + 0.0d));
            }

            int i = 1;
            while (i <= 5)
            {
                lRow = Utility.ConvertToInteger(i);
                agriEmarks = Conversion.Val(withBlock.Cells[lRow - 1, 1].Text);
                txtISchEITotal.Text =Convert.ToString(Conversion.Val(txtISchEITotal.Text) + agriEmarks);
                i += 1;
            }
        }

        /// <summary>
        /// Same accumulation as the Leave handler but over rows 2 to 6 (i runs from 3 to 7), adding
        /// onto whatever txtISchEITotal already holds.
        /// </summary>
        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            double agriEmarks;
            var withBlock = sprEIagri_Sheet1;
            int lRow = 0;
            int lNoRow = Utility.ConvertToInteger(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(withBlock.RowCount));
            {
                var withBlock1 = txtISchEITotal;
                if (withBlock1 != null)
                    withBlock1.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString((double)(Conversion.Val(withBlock1.Text) + 0.0d));
            }

            int i = 3;
            while (i <= 7)
            {
                lRow = Utility.ConvertToInteger(i);
                agriEmarks = Conversion.Val(withBlock.Cells[lRow - 1, 1].Text);
                txtISchEITotal.Text = Convert.ToString( Conversion.Val(txtISchEITotal.Text) +agriEmarks);
                i += 1;
            }
        }

        /// <summary>
        /// Reads the cash total that Calculate_Totals wrote to row 10, column 6 of spr80RA and
        /// shows it in lblRsEnd. lblQAll reads "Qualify" for any amount other than 200 and "Not
        /// Qualify" for exactly 200.
        /// </summary>
        private void sprEclassExempIGrid_Leave(object sender, EventArgs e)
        {
            Calculate_Totals();
            var withBlock = spr80RA_Sheet1;
            int totAmt = Utility.ConvertToInteger(withBlock.Cells[10, 6].Text);
            lblRsEnd.Text = totAmt + " Rs and above";
            lblQAll.Text = Convert.ToString(totAmt != 200 ? "Qualify" : "Not Qualify");
        }

        /// <summary>
        /// Conversion.Val treats blank text as 0, so these combined boxes are refreshed even when
        /// Calculate_Totals returned early because spr80RA lacked focus.
        /// </summary>
        private void spr80GGA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Calculate_Totals();
            this.txtAmtDonationD.Text = Convert.ToString(Conversion.Val(this.txt80RADonation.Text) + Conversion.Val(this.txt80GGADonation.Text));
            this.txtTotalDonations.Text = Convert.ToString(Conversion.Val(this.txt80RAEligibleDon.Text) + Conversion.Val(this.txt80GGAEligibleDon.Text));
        }

        /// <summary>
        /// Records the event through EmailUtill.error_file, then hands the FpSpread (the sheet's
        /// Parent) to SaveLoadGrid. It uses the same key as LoadConnection and the spr80RA
        /// handlers.
        /// </summary>
        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            EmailUtill.error_file(this.Name, e.ToString(), "spr80GGA_Enter");
            LoadandSaveFuntion savedGGA = new LoadandSaveFuntion();
            savedGGA.SaveLoadGrid(this.spr80GGA.ActiveSheet.Parent, this.Name, this.Name + "Spread");
        }

        /// <summary>
        /// Leaving the grid passes it to SaveLoadGrid again under the shared key.
        /// </summary>
        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            LoadandSaveFuntion savedGGA = new LoadandSaveFuntion();
            savedGGA.SaveLoadGrid(this.spr80GGA.ActiveSheet.Parent, this.Name, this.Name + "Spread");
        }

        /// <summary>
        /// While ITRParameter.C_MGVisible is set, copies three values from the focused grid into
        /// ITRParameter: the active cell text, column 0 of the active row and the active column's
        /// label. spr80RA is checked first, and when neither grid has focus nothing changes.
        /// </summary>
        private void Timer1_Tick(object sender, EventArgs e)
        {
            if (!ITRParameter.C_MGVisible)
                return;
            if (this.spr80RA.ContainsFocus == true)
            {
                ITRParameter.C_MGAmt = this.spr80RA_Sheet1.ActiveCell.Text;
                ITRParameter.C_MGDesc = this.spr80RA_Sheet1.Cells[this.spr80RA_Sheet1.ActiveRow.Index, 0].Text;
                ITRParameter.C_MCol = this.spr80RA_Sheet1.ActiveColumn.Label;
            }
            else if (this.spr80GGA.ContainsFocus == true)
            {
                ITRParameter.C_MGAmt = this.spr80GGA_Sheet1.ActiveCell.Text;
                ITRParameter.C_MGDesc = this.spr80GGA_Sheet1.Cells[this.spr80GGA_Sheet1.ActiveRow.Index, 0].Text;
                ITRParameter.C_MCol = this.spr80GGA_Sheet1.ActiveColumn.Label;
            }
            else
            {
                return;
            }

            // A blank amount or description becomes "0"; C_MCol is left as read.
            if (string.IsNullOrEmpty(ITRParameter.C_MGAmt.Trim()))
                ITRParameter.C_MGAmt = "0";
            if (string.IsNullOrEmpty(ITRParameter.C_MGDesc.Trim()))
                ITRParameter.C_MGDesc = "0";
        }
        #endregion

        #region Function

        /// <summary>
        /// Net agricultural income is gross minus the sum of expenditure and unabsorbed income,
        /// with blanks counting as zero, so gross "" and expenditure "500" give -500. Writing the
        /// net box also fires txtInterestExmptIncome_TextChanged before the next line sets the
        /// exempt total to net plus other exempt income.
        /// </summary>
        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
        {
            this.txtNetAgriIncome.Text = Convert.ToString((Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtGrossAgri.Text)) - (Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtExpenditureIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtUnabsorbedAgriIncome.Text)))));
            this.txtInterestExmptIncome.Text = Convert.ToString(Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtNetAgriIncome.Text)) + Convert.ToDouble(if_empty_val_chane_blank_to_zero(this.txtOtherExemptIncome.Text)));
        }

        /// <summary>
        /// Sums column 1 of rows 0 to 4 of sprOtherExemptDetails, the same cells the Advance and
        /// Change handlers total. If any cell fails to parse, it logs the error and returns 0.
        /// </summary>
        private double AnyNO_Exempted_Income()
        {
            try
            {
                double agri_Exempted_Income = 0.0d;
                var withBlock = sprOtherExemptDetails_Sheet1;
                int lRow = 0;
                double agriTotal = 0.0d;
                int i = 0;
                while (i < 5)
                {
                    lRow = Convert.ToInt32(i);
                    agri_Exempted_Income = agri_Exempted_Income + if_empty_val_chane_blank_to_zero(withBlock.Cells[lRow, 1].Text);
                    i += 1;
                }
                return agri_Exempted_Income;
            }
            catch (Exception ex)
            {
                ex.ErrorLogSection(this.Name, "AnyNO_Exempted_Income", "AnyNO_Exempted_Income");
                return 0.0d;
            }
        }

        private double if_empty_val_chane_blank_to_zero(string argtxt)
        {
            double if_empty_val_chane_blank_to_zero_Return = default;
            if_empty_val_chane_blank_to_zero_Return = 0.0d;
            if (string.IsNullOrEmpty(argtxt))
            {
                if_empty_val_chane_blank_to_zero_Return = 0.0d;
            }
            else if (argtxt.Length < 1)
            {
                if_empty_val_chane_blank_to_zero_Return = 0.0d;
            }
            else
            {
                if_empty_val_chane_blank_to_zero_Return = Convert.ToDouble(argtxt);
            }

            return if_empty_val_chane_blank_to_zero_Return;
        }

        /// <summary>
        /// Works the same way as spr80GGA_EditChange: totals first, then the combined donation
        /// boxes recomputed with Conversion.Val.
        /// </summary>
        private void spr80RA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Calculate_Totals();
            this.txtAmtDonationD.Text =Convert.ToString( Conversion.Val(this.txt80RADonation.Text) + Conversion.Val(this.txt80GGADonation.Text));
            this.txtTotalDonations.Text =Convert.ToString( Conversion.Val(this.txt80RAEligibleDon.Text) + Conversion.Val(this.txt80GGAEligibleDon.Text));
        }

        /// <summary>
        /// Mirrors spr80GGA_Enter for this grid, using the shared this.Name + "Spread" key.
        /// </summary>
        private void spr80RA_Enter(object sender, EventArgs e)
        {
            EmailUtill.error_file(this.Name, e.ToString(), "spr80RA_Enter");
            LoadandSaveFuntion savedLate = new LoadandSaveFuntion();
            savedLate.SaveLoadGrid(this.spr80RA.ActiveSheet.Parent, this.Name, this.Name + "Spread");
        }

        /// <summary>
        /// Leaving the grid passes it to SaveLoadGrid under the shared key.
        /// </summary>
        private void spr80RA_Leave(object sender, EventArgs e)
        {
            LoadandSaveFuntion savedLate = new LoadandSaveFuntion();
            savedLate.SaveLoadGrid(this.spr80RA.ActiveSheet.Parent, this.Name, this.Name + "Spread");
        }
        #endregion
    }
}
