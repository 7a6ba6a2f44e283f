/*
 * Loads an ITR-1 return from a JSON file into this form. ImportJSon deserializes the file into the
 * BriteRex.API21 model, then copies the sections in this order: personal details, filing status,
 * salary, house property, other sources, Chapter VI-A deductions, exempt income, tax computation,
 * taxes paid, refund accounts, the deduction schedules, TDS/TCS, tax payments, verification and
 * preparer. They go into text boxes, combo boxes and FarPoint Spread sheets. File codes become
 * display values, either inline (Y/N flags, section codes, letter codes) or through TPITRMod1 and
 * clsITRItems helpers. The return-type combo's change handler is detached for the import, and a
 * few other handlers are called directly once their data is in place.
 */
using System;
using System.IO;
using System.Net.Http;
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml.Serialization;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using BriteRex.API21;
using Capture = System.Text.RegularExpressions.Capture;
using Match = System.Text.RegularExpressions.Match;
using Regex = System.Text.RegularExpressions.Regex;
using Screen = System.Windows.Forms.Screen;
using Stream = System.IO.Stream;
using StreamReader = System.IO.StreamReader;
using StreamWriter = System.IO.StreamWriter;

namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the path of a JSON return file and writes its values into the form's controls;
        /// nothing is returned. Only one case is reported to the user: a file with no ITR-1
        /// section, shown through TPITRMod1.ShowErrorMessage. Most fields are assigned without a
        /// check, so a value absent from the file replaces the control's earlier content with empty
        /// or default text. Guarded fields (names, dates, optional schedules) keep their earlier
        /// content when the file lacks them. Errors from reading or parsing the file are not caught
        /// in this method and reach the caller.
        /// </summary>
        private void ImportJSon(string Jsonpath)
        {
            BriteRex.API21.ITR1_24MainJson ITR1JSON = new BriteRex.API21.ITR1_24MainJson();
            // The whole file is read into one string, and Json.NET maps it onto ITR1_24MainJson by
            // property name. By default, JSON properties with no matching member are ignored.
            // Members with no JSON value keep their defaults, which is null for reference types;
            // the null checks further down rely on that.
            ITR1JSON = JsonConvert.DeserializeObject<BriteRex.API21.ITR1_24MainJson>(File.ReadAllText(Jsonpath));
            // If the top level has no ITR object, the form is left untouched and no message is
            // shown.
            if (!(ITR1JSON.ITR == null))
            {
                // The return-type combo's SelectedIndexChanged handler is detached while fields
                // are filled, so no change of that combo during the import runs its logic. The
                // matching += is the last statement of this block, and the two must stay paired so
                // the handler is attached exactly once afterwards.
                cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
                // An ITR object without an ITR1 member stops the import with a message before any
                // control is written.
                if (Information.IsNothing(ITR1JSON.ITR.ITR1))
                {
                    TPITRMod1.ShowErrorMessage("Please select ITR-1 Json file.");
                    return;
                }
                // First and middle names are written only when present, so a file without them
                // keeps whatever the boxes already held. The surname, PAN and address fields that
                // follow are assigned even when null, and assigning null to a TextBox's Text
                // leaves it empty.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.PersonalInfo.AssesseeName.FirstName))
                {
                    txtFirstName.Text = ITR1JSON.ITR.ITR1.PersonalInfo.AssesseeName.FirstName;
                }
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName))
                {
                    txtMiddleName.Text = ITR1JSON.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName;
                }
                // SurNameOrOrgName goes to the last-name box for every file, whether the name part
                // is a surname or an organisation name.
                txtLastName.Text = ITR1JSON.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName;
                txtPAN.Text = ITR1JSON.ITR.ITR1.PersonalInfo.PAN;
                txtAddress1.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.ResidenceNo;
                txtAddress2.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.ResidenceName;
                txtAddress3.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.RoadOrStreet;
                txtAddress4.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.LocalityOrArea;
                txtCity.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict;
                // The state code from the file is passed through TPITRMod1.DecodeState. The
                // returned text is set as the combo's Text, so the combo shows whatever that
                // helper gives for the code.
                cboState.Text = TPITRMod1.DecodeState(ITR1JSON.ITR.ITR1.PersonalInfo.Address.StateCode);
                // PIN and mobile number are converted with the VB Conversions.ToString before
                // being shown, since the text boxes take strings.
                txtPIN.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.PersonalInfo.Address.PinCode);
                txtMobileNo1.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.PersonalInfo.Address.MobileNo);
                txtEmail.Text = ITR1JSON.ITR.ITR1.PersonalInfo.Address.EmailAddress;
                // DOB is shown only if Information.IsDate accepts the string. It is then parsed
                // and reformatted day first, so "1985-07-23" becomes "23/07/1985" in the masked
                // box. A null or unparsable DOB leaves the box unchanged.
                if (Information.IsDate(ITR1JSON.ITR.ITR1.PersonalInfo.DOB))
                {
                    mskDOB.Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy");
                }
                // Aadhaar number and enrolment id are copied as text, and a null clears the box.
                txtAadharNo.Text = ITR1JSON.ITR.ITR1.PersonalInfo.AadhaarCardNo;
                txtAadharId.Text = ITR1JSON.ITR.ITR1.PersonalInfo.AadhaarEnrolmentId;
                // The employer category code is turned into its display text by
                // clsITRItems.EmployerCategory, and that text goes into the combo.
                cboEmployerCategory.Text = clsITRItems.EmployerCategory(ITR1JSON.ITR.ITR1.PersonalInfo.EmployerCategory);
                // The filing-section code picks a fixed position in cboReturnCode: 11, 12, 13, 14,
                // 17, 18 and 20 map to indexes 0 to 6 in that order, and 16 maps to 7. For
                // example, 17 selects index 4. Any other code leaves the current selection as it
                // was. The combo's item order has to match this table, or imports will select the
                // wrong entry.
                int RetFileSec = ITR1JSON.ITR.ITR1.FilingStatus.ReturnFileSec;
                if (RetFileSec == Conversions.ToInteger("11"))
                {
                    cboReturnCode.SelectedIndex = 0;
                }
                else if (RetFileSec == Conversions.ToInteger("12"))
                {
                    cboReturnCode.SelectedIndex = 1;
                }
                else if (RetFileSec == Conversions.ToInteger("13"))
                {
                    cboReturnCode.SelectedIndex = 2;
                }
                else if (RetFileSec == Conversions.ToInteger("14"))
                {
                    cboReturnCode.SelectedIndex = 3;
                }
                else if (RetFileSec == Conversions.ToInteger("17"))
                {
                    cboReturnCode.SelectedIndex = 4;
                }
                else if (RetFileSec == Conversions.ToInteger("18"))
                {
                    cboReturnCode.SelectedIndex = 5;
                }
                else if (RetFileSec == Conversions.ToInteger("20"))
                {
                    cboReturnCode.SelectedIndex = 6;
                }
                else if (RetFileSec == Conversions.ToInteger("16"))
                {
                    cboReturnCode.SelectedIndex = 7;
                }
                // With false as the last argument, Operators.CompareString compares
                // case-sensitively and treats null as an empty string. Only an exact "Y" or "N"
                // changes the combo; null or any other value leaves its text as it was.
                if (Operators.CompareString(ITR1JSON.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                {
                    cboNewregmOUT.Text = "Yes";
                }
                else if (Operators.CompareString(ITR1JSON.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "N", false) == 0)
                {
                    cboNewregmOUT.Text = "No";
                }
                // The handler is called directly because assigning a Text equal to the current one
                // raises no change event. Calling it makes its logic run once for the imported
                // value in every case, including when the flag was null and the text stayed the
                // same.
                cboNewregmOUT_SelectedIndexChanged(null, null);

                // Unlike the regime flag, this flag has an else branch: anything other than "Y",
                // including null, shows "No".
                if (Operators.CompareString(ITR1JSON.ITR.ITR1.FilingStatus.SeventhProvisio139, "Y", false) == 0)
                {
                    cboSevenProvo.Text = "Yes";
                }
                else
                {
                    cboSevenProvo.Text = "No";
                }

                // The travel amount is copied only when the flag is "Y". With "N", the amount box
                // keeps its earlier text, and any other value changes neither control.
                string IncrExpAggAmt2LkTrvFrgnCntryFlg = ITR1JSON.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg;

                if (Operators.CompareString(IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0)
                {
                    cboTravelExpenses.Text = "Yes";
                    txtTravelExpenses.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii);
                }
                else if (Operators.CompareString(IncrExpAggAmt2LkTrvFrgnCntryFlg, "N", false) == 0)
                {
                    cboTravelExpenses.Text = "No";
                }

                // Same pattern as the travel flag: the electricity amount is loaded only with "Y",
                // and only "Y" or "N" change the combo.
                string IncrExpAggAmt1LkElctrctyPrYrFlg = ITR1JSON.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg;

                if (Operators.CompareString(IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0)
                {
                    cboElectric.Text = "Yes";
                    txtElectric.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii);
                }
                else if (Operators.CompareString(IncrExpAggAmt1LkElctrctyPrYrFlg, "N", false) == 0)
                {
                    cboElectric.Text = "No";
                }

                // Any value other than "Y", including null, displays "No" for this clause too.
                if (Operators.CompareString(ITR1JSON.ITR.ITR1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
                {
                    cboclauseiv7provisio139i.Text = "Yes";
                }
                else
                {
                    cboclauseiv7provisio139i.Text = "No";
                }
                // Detail rows are written from row 0. Before each write, the sheet gains a row
                // when the current index has reached the last row, which keeps one empty row after
                // the filled ones. With RowCount 5, items 0 to 3 go in without growth; at index 4
                // the count rises to 6, leaving row 5 blank. Several other grids below use the
                // same index-based rule.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls))
                {
                    int RowCt = 0;
                    foreach (var ItrDispTds in ITR1JSON.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls)
                    {
                        if (RowCt >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                        {
                            sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                        }
                        // Column 0 receives the nature code as the cell's value, and column 1
                        // receives the amount as text.
                        sprclauseiv7provisio139iType_Sheet1.Cells[RowCt, 0].Value = ItrDispTds.clauseiv7provisio139iNature;
                        sprclauseiv7provisio139iType_Sheet1.Cells[RowCt, 1].Text = Conversions.ToString(ItrDispTds.clauseiv7provisio139iAmount);
                        RowCt += 1;
                    }
                }
                // Acknowledgement and notice numbers are copied as text and become empty when the
                // file has none.
                txtAcknowNo.Text = ITR1JSON.ITR.ITR1.FilingStatus.ReceiptNo;
                txtNoticeNumber.Text = ITR1JSON.ITR.ITR1.FilingStatus.NoticeNo;
                if (Information.IsDate(ITR1JSON.ITR.ITR1.FilingStatus.OrigRetFiledDate) && Information.IsDate(ITR1JSON.ITR.ITR1.FilingStatus.OrigRetFiledDate))
                {
                    // A parseable original filing date is shown day first. Otherwise the box keeps
                    // its earlier text.
                    txtRetDate.Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
                }

                // Notice date and due date follow the same rule as DOB: they are written only when
                // IsDate accepts them, in dd/MM/yyyy form. The due date is set as the combo's Text
                // rather than by selecting an item.
                if (Information.IsDate(ITR1JSON.ITR.ITR1.FilingStatus.NoticeDateUnderSec))
                {
                    mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
                }
                if (Information.IsDate(ITR1JSON.ITR.ITR1.FilingStatus.ItrFilingDueDate))
                {
                    cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
                }
                // Salary figures are copied as the file states them. This method does not
                // recompute net salary or income from salary out of the parts.
                txtSal.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.Salary);
                txtSalPer.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue);
                txtSalLieu.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary);
                txtSalNotified89A.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A);

                // Country-wise 89A salary income fills sprSal89A from row 0, using the spare-row
                // growth rule. Country code and amount are stored as raw cell values.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType))
                {
                    int RowCt = 0;
                    foreach (var ItrDispTds in ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType)
                    {
                        if (RowCt >= sprSal89A_Sheet1.RowCount - 1)
                        {
                            sprSal89A_Sheet1.RowCount += 1;
                        }
                        sprSal89A_Sheet1.Cells[RowCt, 0].Value = ItrDispTds.NOT89ACountrycode;
                        sprSal89A_Sheet1.Cells[RowCt, 1].Value = ItrDispTds.NOT89AAmount;
                        RowCt += 1;
                    }
                }
                // Other 89A income and the total of exempt allowances are single figures taken
                // from the file.
                txtSalOthNotified89A.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A);
                txtSalAllow.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10);
                int Rw = 0;
                // This growth test compares the list's total count, not the row index, with
                // RowCount - 1. The sheet therefore gains a row on each item until RowCount
                // exceeds Count + 1. With 3 allowances and RowCount 2, the count becomes 3, then
                // 4, then 5, and rows 0 to 2 are filled. With RowCount 10, it does not grow. Rw is
                // the write position, starting at 0.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls))
                {
                    foreach (var SalAlw in ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= (sprSalAllowance_Sheet1.RowCount - 1))
                        {
                            sprSalAllowance_Sheet1.RowCount += 1;
                        }
                        // Columns hold the nature code, the free-text nature description, and the
                        // amount, in that order.
                        sprSalAllowance_Sheet1.Cells[Rw, 0].Value = SalAlw.SalNatureDesc;
                        sprSalAllowance_Sheet1.Cells[Rw, 1].Value = SalAlw.SalOthNatOfInc;
                        sprSalAllowance_Sheet1.Cells[Rw, 2].Value = SalAlw.SalOthAmount;
                        Rw += 1;
                    }
                }
                // Relief under 89A, net salary, the three section 16 deductions and income from
                // salary are shown as given in the file.
                txtIncreliefus89A.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A);
                txtSalNet.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.NetSalary);
                txtSal16iaDed.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia);
                txtSal16iiDed.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii);
                txtSal16iiiDed.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii);
                txtSalIncome.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal);
                // TypeOfHP letters select a position in cboHPType: "L" is index 0, "S" index 1 and
                // "D" index 2, so the letters do not follow item order. A null or unknown letter
                // leaves the selection unchanged.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP))
                {
                    if (Operators.CompareString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "S", false) == 0)
                    {
                        cboHPType.SelectedIndex = 1;
                    }
                    else if (Operators.CompareString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "L", false) == 0)
                    {
                        cboHPType.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "D", false) == 0)
                    {
                        cboHPType.SelectedIndex = 2;
                    }
                }
                // House property values, from gross rent down to total house income, are copied
                // from the file without recomputation.
                txtHPRent.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived);
                txtHPMuncipal.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth);
                txtHPAnnu.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue);
                txtHP30.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction);
                txtHpInterest.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable);
                txtHPUnrealiseRent.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd);
                txtHouseIncome.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP);
                txtOtherIncome.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc);
                // RowCt2 is one counter reused as the row index for most grids below. It is set
                // back to 0 before each grid, because every grid is filled from its top row.
                int RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.OthersInc))
                {
                    foreach (var OtherInc in ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc)
                    {
                        if (RowCt2 >= (sprOS_Sheet1.RowCount - 1))
                        {
                            sprOS_Sheet1.RowCount += 1;
                        }
                        // Column 0 takes the nature code, column 1 the free-text description, and
                        // column 2 the amount. Two nature codes also write accrual figures to the
                        // separate sprOSAccruDtls sheet.
                        sprOS_Sheet1.Cells[RowCt2, 0].Value = OtherInc.OthSrcNatureDesc;
                        sprOS_Sheet1.Cells[RowCt2, 1].Text = OtherInc.OthSrcOthNatOfInc;
                        sprOS_Sheet1.Cells[RowCt2, 2].Value = OtherInc.OthSrcOthAmount;
                        // Dividend income fills row 0 of the accrual sheet. Columns 1 to 5 take
                        // the five DateRange amounts in the order the statements list them.
                        if (Operators.CompareString(OtherInc.OthSrcNatureDesc, "DIV", false) == 0)
                        {
                            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(OtherInc.DividendInc.DateRange.Upto15Of6);
                            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(OtherInc.DividendInc.DateRange.Upto15Of9);
                            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(OtherInc.DividendInc.DateRange.Up16Of9To15Of12);
                            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(OtherInc.DividendInc.DateRange.Up16Of12To15Of3);
                            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(OtherInc.DividendInc.DateRange.Up16Of3To31Of3);
                        }
                        // For NOT89A rows, the helper first sets the row's combo cell for "89A".
                        // Column 1 then gets the country name that clsITRItems.Get89ACountry
                        // returns for the code, and column 2 gets the amount. Row 1 of the accrual
                        // sheet receives this income's five date-range amounts.
                        if (Operators.CompareString(OtherInc.OthSrcNatureDesc, "NOT89A", false) == 0)
                        {
                            // The sheet is passed through a local because the helper takes it by
                            // ref. The reference is stored back into the field afterwards, in case
                            // the helper replaced it.
                            var SheetView = sprOS_Sheet1;
                            TPITRMod1.Set80ComboCellTypeText("89A", (short)RowCt2, ref SheetView);
                            sprOS_Sheet1 = SheetView;
                            if (!Information.IsNothing(OtherInc.NOT89A))
                            {
                                foreach (var NT89 in OtherInc.NOT89A)
                                {
                                    sprOS_Sheet1.Cells[RowCt2, 1].Text = clsITRItems.Get89ACountry(NT89.NOT89ACountrycode);
                                    sprOS_Sheet1.Cells[RowCt2, 2].Value = NT89.NOT89AAmount;
                                }
                            }
                            sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(OtherInc.NOT89AInc.DateRange.Upto15Of6);
                            sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(OtherInc.NOT89AInc.DateRange.Upto15Of9);
                            sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(OtherInc.NOT89AInc.DateRange.Up16Of9To15Of12);
                            sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(OtherInc.NOT89AInc.DateRange.Up16Of12To15Of3);
                            sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(OtherInc.NOT89AInc.DateRange.Up16Of3To31Of3);
                        }
                        RowCt2 += 1;
                    }
                    // The 57(iia) deduction, the 89A relief for other sources and gross total
                    // income are filled only when the file has an OthersInc block. Without it,
                    // these boxes keep their earlier text.
                    txtDed57iia.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia);
                    txtIncreliefus89AOS.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS);
                    txtGrossTotalIncome.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome);
                }
                // The Chapter VI-A grid is set to 20 rows, one for each of the twenty sections
                // tested below, so all of them fit when every section is present. Rows are packed:
                // a section is listed only when its user amount is positive, and it takes the next
                // free row. If only 80C (150000) and 80D (25000) are positive, 80C lands in row 0
                // and 80D in row 1.
                RowCt2 = 0;
                sprDeduction_Sheet1.RowCount = 20;
                // Column 1 of each row comes from UsrDeductUndChapVIA and column 2 from
                // DeductUndChapVIA. Only the first decides whether a section gets a row, so a
                // section can appear with a claimed amount of 0.
                var DeductUsrSch = ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA;
                var DeductClamed = ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA;

                // Conversion.Val yields the numeric value, so zero or a negative amount skips the
                // section without using a row.
                if (Conversion.Val(DeductUsrSch.Section80C) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80C";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80C);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80C);
                    RowCt2 += 1;
                }

                if (Conversion.Val(DeductUsrSch.Section80CCC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80CCC";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80CCC);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80CCC);
                    RowCt2 += 1;
                }

                if (Conversion.Val(DeductUsrSch.Section80CCDEmployeeOrSE) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80CCDEmployeeOrSE";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80CCDEmployeeOrSE);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80CCD1B) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80CCD1B";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80CCD1B);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80CCDEmployer) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80CCDEmployer";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80CCDEmployer);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80D) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80D";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80D);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80D);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80DD) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80DD";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80DD);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80DD);
                    // For 80DD and 80DDB, the row's combo cell is set up by
                    // TPITRMod1.Set80ComboCellTypeText after the label text is written, with the
                    // same by-ref round trip as the 89A row.
                    var CbTextSection = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DD", (short)RowCt2, ref CbTextSection);
                    sprDeduction_Sheet1 = CbTextSection;
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80DDB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80DDB";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80DDB);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80DDB);
                    var CbTextSection = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DDB", (short)RowCt2, ref CbTextSection);
                    sprDeduction_Sheet1 = CbTextSection;
                    // Column 3 is filled only for 80DDB, with the text that get80DDBUserTypeText
                    // returns for the user type.
                    sprDeduction_Sheet1.Cells[RowCt2, 3].Text = TPITRMod1.get80DDBUserTypeText( DeductUsrSch.Section80DDBUsrType);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80E) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80E";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80E);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80E);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80EE) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80EE";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80EE);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80EE);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80EEA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80EEA";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80EEA);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80EEA);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80EEB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80EEB";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80EEB);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80EEB);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80G) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80G);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80G);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80GG) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80GG";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80GG);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80GG);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80GGA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80GGA);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80GGA);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80GGC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80GGC);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80GGC);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80U) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80U";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80U);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80U);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80TTA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80TTA";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80TTA);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80TTA);
                    RowCt2 += 1;
                }
                if (Conversion.Val(DeductUsrSch.Section80TTB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80TTB";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.Section80TTB);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.Section80TTB);
                    RowCt2 += 1;
                }
                // The value is read from AnyOthSec80CCH but labelled "80CCH" in the grid.
                if (Conversion.Val(DeductUsrSch.AnyOthSec80CCH) > 0d)
                {
                    sprDeduction_Sheet1.Cells[RowCt2, 0].Text = "80CCH";
                    sprDeduction_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(DeductUsrSch.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(DeductClamed.AnyOthSec80CCH);
                    RowCt2 += 1;
                }
                // Both totals come from the file's TotalChapVIADeductions fields, not from summing
                // the rows just written.
                txtDeduction.Text = Conversions.ToString(DeductUsrSch.TotalChapVIADeductions);
                txtTotalDeduction.Text = Conversions.ToString(DeductClamed.TotalChapVIADeductions);
                // Exempt income rows use the index-based growth rule and the same Rw counter,
                // reset to 0. The description in column 1 is written only when present, so for an
                // entry without one the cell keeps whatever it held before.
                Rw = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls))
                    {
                        foreach (var ExmpInc in ITR1JSON.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls)
                        {
                            if (Rw >= (sprExemptIncome_Sheet1.RowCount - 1))
                            {
                                sprExemptIncome_Sheet1.RowCount += 1;
                            }
                            sprExemptIncome_Sheet1.Cells[Rw, 0].Value = ExmpInc.NatureDesc;
                            if (!Information.IsNothing(ExmpInc.OthNatOfInc))
                            {
                                sprExemptIncome_Sheet1.Cells[Rw, 1].Value = ExmpInc.OthNatOfInc;
                            }
                            sprExemptIncome_Sheet1.Cells[Rw, 2].Value = ExmpInc.OthAmount;
                            Rw += 1;
                        }
                    }
                }
                // The exempt-income sheet's change handler runs once after the bulk fill, so
                // whatever it does after a cell edit also happens for the imported rows. It runs
                // even when no exempt income was loaded.
                sprExemptIncome_Change(null, null);

                // Tax computation figures, interest under 234A, 234B, 234C, the 234F fee and the
                // total with interest are shown as computed in the file.
                txtTaxPayableIncome.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable);
                txt87A.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.Rebate87A);
                txtTaxPayableAfterRebate.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate);
                txtEducationCess.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.EducationCess);
                txtTaxPlusSCEduCess.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability);
                txtRelief89.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.Section89);
                txtBalanceTaxPayable.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability);
                txtTotIntrstPayable.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay);
                txtInterest234A.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A);
                txtInterest234B.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B);
                txtInterest234C.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C);
                txtInterest234F.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F);
                txtTotTxplsIntrst.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay);

                // The parts of taxes paid and their total are copied from the file.
                txtAdvTaxPaid.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax);
                txtTDSPaid.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPaid.TaxesPaid.TDS);
                txtTCSPaid.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPaid.TaxesPaid.TCS);
                txtSATaxPaid.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax);
                txtTotalTaxPaid.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid);
                ITR1JSON.ITR.ITR1.TaxPaid.BalTaxPayable = Conversions.ToLong(txtTaxPayable.Text);
                // Refund due is shown as given. Each additional bank account then becomes one row,
                // holding IFSC, bank name, account number as text, and the account type as a raw
                // cell value.
                txtRefund.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Refund.RefundDue);
                RowCt2 = 0;
                foreach (var refbnkdtls in ITR1JSON.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    if (RowCt2 >= (sprSchBA_Sheet1.RowCount - 1))
                    {
                        sprSchBA_Sheet1.RowCount += 1;
                    }
                    sprSchBA_Sheet1.Cells[RowCt2, 0].Text = refbnkdtls.IFSCCode;
                    sprSchBA_Sheet1.Cells[RowCt2, 1].Text = refbnkdtls.BankName;
                    sprSchBA_Sheet1.Cells[RowCt2, 2].Text = refbnkdtls.BankAccountNo;
                    sprSchBA_Sheet1.Cells[RowCt2, 3].Value = refbnkdtls.AccountType;
                    RowCt2 += 1;
                }
                // Schedule 80G has four donation groups, each with its own sheet (spr80GA to
                // spr80GD) and its own four total boxes. A group missing from the file leaves its
                // sheet and totals untouched.
                RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent))
                    {
                        if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan))
                        {
                            // Growth here is count-based, like the allowance grid: the sheet gains
                            // a row per donee until RowCount exceeds the donee count plus one.
                            foreach (var don in ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan)
                            {
                                if (ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Count >= (spr80GA_Sheet1.RowCount - 1))
                                {
                                    spr80GA_Sheet1.RowCount += 1;
                                }
                                // Cell positions follow the sheet layout, not the order of the
                                // statements: 0 name, 1 address, 2 city, 3 state name, 4 PIN, 5
                                // PAN, 6 ARN, 7 cash, 8 other modes, 9 total, 10 eligible amount.
                                // The other three 80G sheets use the same layout.
                                spr80GA_Sheet1.Cells[RowCt2, 0].Text = don.DoneeWithPanName;
                                spr80GA_Sheet1.Cells[RowCt2, 5].Text = don.DoneePAN;
                                spr80GA_Sheet1.Cells[RowCt2, 6].Text = don.ArnNbr;
                                spr80GA_Sheet1.Cells[RowCt2, 1].Text = don.AddressDetail.AddrDetail;
                                spr80GA_Sheet1.Cells[RowCt2, 2].Text = don.AddressDetail.CityOrTownOrDistrict;
                                // The donee's state code is decoded by TPITRMod1.DecodeState, the
                                // same helper used for the taxpayer's state.
                                spr80GA_Sheet1.Cells[RowCt2, 3].Text = TPITRMod1.DecodeState(don.AddressDetail.StateCode);
                                spr80GA_Sheet1.Cells[RowCt2, 4].Text = Conversions.ToString(don.AddressDetail.PinCode);
                                spr80GA_Sheet1.Cells[RowCt2, 7].Text = Conversions.ToString(don.DonationAmtCash);
                                spr80GA_Sheet1.Cells[RowCt2, 8].Text = Conversions.ToString(don.DonationAmtOtherMode);
                                spr80GA_Sheet1.Cells[RowCt2, 9].Text = Conversions.ToString(don.DonationAmt);
                                spr80GA_Sheet1.Cells[RowCt2, 10].Text = Conversions.ToString(don.EligibleDonationAmt);

                                RowCt2 += 1;
                            }
                        }
                        // Group totals are set whenever the group exists, even when it carries no
                        // donee list.
                        txtCashDonationA.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash);
                        txtOthDonationA.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                        txtAmtDonationA.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent);
                        txtELgAmtDonationA.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                    }
                    // RowCt2 goes back to 0 because the next group fills a different sheet from
                    // its first row.
                    RowCt2 = 0;
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd))
                    {
                        if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                        {
                            foreach (var don in ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                            {
                                if (ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= (spr80GB_Sheet1.RowCount - 1))
                                {
                                    spr80GB_Sheet1.RowCount += 1;
                                }
                                spr80GB_Sheet1.Cells[RowCt2, 0].Text = don.DoneeWithPanName;
                                spr80GB_Sheet1.Cells[RowCt2, 5].Text = don.DoneePAN;
                                spr80GB_Sheet1.Cells[RowCt2, 6].Text = don.ArnNbr;
                                spr80GB_Sheet1.Cells[RowCt2, 1].Text = don.AddressDetail.AddrDetail;
                                spr80GB_Sheet1.Cells[RowCt2, 2].Text = don.AddressDetail.CityOrTownOrDistrict;
                                spr80GB_Sheet1.Cells[RowCt2, 3].Text = TPITRMod1.DecodeState(don.AddressDetail.StateCode);
                                spr80GB_Sheet1.Cells[RowCt2, 4].Text = Conversions.ToString(don.AddressDetail.PinCode);
                                spr80GB_Sheet1.Cells[RowCt2, 7].Text = Conversions.ToString(don.DonationAmtCash);
                                spr80GB_Sheet1.Cells[RowCt2, 8].Text = Conversions.ToString(don.DonationAmtOtherMode);
                                spr80GB_Sheet1.Cells[RowCt2, 9].Text = Conversions.ToString(don.DonationAmt);
                                spr80GB_Sheet1.Cells[RowCt2, 10].Text = Conversions.ToString(don.EligibleDonationAmt);

                                RowCt2 += 1;
                            }
                        }
                        txtCashDonationB.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                        txtOthDonationB.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                        txtAmtDonationB.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                        txtELgAmtDonationB.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                    }
                    // The third group, Don100PercentApprReqd, goes to spr80GC with the same layout
                    // and growth rule.
                    RowCt2 = 0;
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd))
                    {
                        if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                        {
                            foreach (var don in ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                            {
                                if (ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= (spr80GC_Sheet1.RowCount - 1))
                                {
                                    spr80GC_Sheet1.RowCount += 1;
                                }
                                spr80GC_Sheet1.Cells[RowCt2, 0].Text = don.DoneeWithPanName;
                                spr80GC_Sheet1.Cells[RowCt2, 5].Text = don.DoneePAN;
                                spr80GC_Sheet1.Cells[RowCt2, 6].Text = don.ArnNbr;
                                spr80GC_Sheet1.Cells[RowCt2, 1].Text = don.AddressDetail.AddrDetail;
                                spr80GC_Sheet1.Cells[RowCt2, 2].Text = don.AddressDetail.CityOrTownOrDistrict;
                                spr80GC_Sheet1.Cells[RowCt2, 3].Text = TPITRMod1.DecodeState(don.AddressDetail.StateCode);
                                spr80GC_Sheet1.Cells[RowCt2, 4].Text = Conversions.ToString(don.AddressDetail.PinCode);
                                spr80GC_Sheet1.Cells[RowCt2, 7].Text = Conversions.ToString(don.DonationAmtCash);
                                spr80GC_Sheet1.Cells[RowCt2, 8].Text = Conversions.ToString(don.DonationAmtOtherMode);
                                spr80GC_Sheet1.Cells[RowCt2, 9].Text = Conversions.ToString(don.DonationAmt);
                                spr80GC_Sheet1.Cells[RowCt2, 10].Text = Conversions.ToString(don.EligibleDonationAmt);

                                RowCt2 += 1;
                            }
                        }
                        txtCashDonationC.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                        txtOthDonationC.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                        txtAmtDonationC.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                        txtELgAmtDonationC.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                    }
                    // The fourth group, Don50PercentApprReqd, goes to spr80GD.
                    RowCt2 = 0;
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd))
                    {
                        if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                        {
                            foreach (var don in ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                            {
                                if (ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= (spr80GD_Sheet1.RowCount - 1))
                                {
                                    spr80GD_Sheet1.RowCount += 1;
                                }
                                spr80GD_Sheet1.Cells[RowCt2, 0].Text = don.DoneeWithPanName;
                                spr80GD_Sheet1.Cells[RowCt2, 5].Text = don.DoneePAN;
                                spr80GD_Sheet1.Cells[RowCt2, 6].Text = don.ArnNbr;
                                spr80GD_Sheet1.Cells[RowCt2, 1].Text = don.AddressDetail.AddrDetail;
                                spr80GD_Sheet1.Cells[RowCt2, 2].Text = don.AddressDetail.CityOrTownOrDistrict;
                                spr80GD_Sheet1.Cells[RowCt2, 3].Text = TPITRMod1.DecodeState(don.AddressDetail.StateCode);
                                spr80GD_Sheet1.Cells[RowCt2, 4].Text = Conversions.ToString(don.AddressDetail.PinCode);
                                spr80GD_Sheet1.Cells[RowCt2, 7].Text = Conversions.ToString(don.DonationAmtCash);
                                spr80GD_Sheet1.Cells[RowCt2, 8].Text = Conversions.ToString(don.DonationAmtOtherMode);
                                spr80GD_Sheet1.Cells[RowCt2, 9].Text = Conversions.ToString(don.DonationAmt);
                                spr80GD_Sheet1.Cells[RowCt2, 10].Text = Conversions.ToString(don.EligibleDonationAmt);

                                RowCt2 += 1;
                            }
                        }
                        txtCashDonationd.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                        txtOthDonationD.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                        txtAmtDonationD.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                        txtELgAmtDonationD.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                    }
                    // The overall 80G totals are written only when Schedule80G itself is present.
                    txtTotalCashDonat80G.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash);
                    txtTotalOthDonat80G.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode);
                    txtTotalDonat80G.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.TotalDonationsUs80G);
                    txtTotEligibleDonat80G.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G);
                }
                // 80GGA has its own layout: 0 clause (as a raw value), 1 donee name, 2 address, 3
                // city, 4 state name, 5 PIN, 6 PAN, 7 cash, 8 other modes, 9 total, 10 eligible
                // amount. The cash donation date goes in column 11. Rows use the index-based
                // growth rule.
                RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80GGA))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                    {
                        foreach (var don in ITR1JSON.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                        {
                            if (RowCt2 >= (spr80GGA_Sheet1.RowCount - 1))
                            {
                                spr80GGA_Sheet1.RowCount += 1;
                            }
                            spr80GGA_Sheet1.Cells[RowCt2, 0].Value = don.RelevantClauseUndrDedClaimed;
                            spr80GGA_Sheet1.Cells[RowCt2, 1].Text = don.NameOfDonee;
                            spr80GGA_Sheet1.Cells[RowCt2, 2].Text = don.AddressDetail.AddrDetail;
                            spr80GGA_Sheet1.Cells[RowCt2, 3].Text = don.AddressDetail.CityOrTownOrDistrict;
                            spr80GGA_Sheet1.Cells[RowCt2, 4].Text = TPITRMod1.DecodeState(don.AddressDetail.StateCode);
                            spr80GGA_Sheet1.Cells[RowCt2, 5].Text = Conversions.ToString(don.AddressDetail.PinCode);
                            spr80GGA_Sheet1.Cells[RowCt2, 6].Text = don.DoneePAN;
                            spr80GGA_Sheet1.Cells[RowCt2, 7].Text = Conversions.ToString(don.DonationAmtCash);
                            // The cash donation date is written only when it is not null, and it
                            // is formatted day first like the other dates.
                            if (!Information.IsNothing(don.DonationAmtCashDate))
                            {
                                spr80GGA_Sheet1.Cells[RowCt2, 11].Text = Strings.Format(Conversions.ToDate(don.DonationAmtCashDate), "dd/MM/yyyy");
                            }
                            spr80GGA_Sheet1.Cells[RowCt2, 8].Text = Conversions.ToString(don.DonationAmtOtherMode);
                            spr80GGA_Sheet1.Cells[RowCt2, 9].Text = Conversions.ToString(don.DonationAmt);
                            spr80GGA_Sheet1.Cells[RowCt2, 10].Text = Conversions.ToString(don.EligibleDonationAmt);
                            RowCt2 += 1;
                        }
                    }
                    // The four 80GGA totals are taken from the file whenever the schedule exists.
                    txt80GGACash.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA);
                    txt80GGAOthMode.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA);
                    txt80GGADonation.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA);
                    txt80GGAEligibleDon.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA);
                }
                // The ?? "" turns a null flag into an empty string, which matches no case and
                // leaves the combo as it was. "S" shows the text for not claiming for self or
                // family.
                switch (ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag ?? "")
                {
                    case "Y":
                        {
                            cboSeniorCitizenFlag.Text = "Yes";
                            break;
                        }
                    case "N":
                        {
                            cboSeniorCitizenFlag.Text = "No";
                            break;
                        }
                    case "S":
                        {
                            cboSeniorCitizenFlag.Text = "Not claiming for Self/ Family";
                            break;
                        }
                }
                // Self and family amounts, with and without senior-citizen status, are copied from
                // the file.
                txtSelfAndFamily.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

                // The parents' flag uses "P" for not claiming, where the self flag uses "S". A
                // null flag again leaves the combo unchanged.
                switch (ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag ?? "")
                {
                    case "Y":
                        {
                            cboParentsSeniorCitizenFlag.Text = "Yes";
                            break;
                        }
                    case "N":
                        {
                            cboParentsSeniorCitizenFlag.Text = "No";
                            break;
                        }
                    case "P":
                        {
                            cboParentsSeniorCitizenFlag.Text = "Not claiming for Parents";
                            break;
                        }
                }
                txtParents.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible deduction comes from the file, not from adding up the boxes above.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
                // Schedule80DD is a single object, so at most row 0 is filled. The growth check
                // adds a row only when the sheet has one row or none, since 0 >= RowCount - 1
                // holds only then.
                RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80DD))
                {
                    if (RowCt2 >= (spr80DD_Sheet1.RowCount - 1))
                    {
                        spr80DD_Sheet1.RowCount += 1;
                    }
                    spr80DD_Sheet1.Cells[RowCt2, 0].Value = ITR1JSON.ITR.ITR1.Schedule80DD.NatureOfDisability;
                    // A zero or negative deduction amount leaves column 1 as it was rather than
                    // writing 0. The filing date in column 5 is written only when it parses as a
                    // date.
                    if (Conversion.Val(ITR1JSON.ITR.ITR1.Schedule80DD.DeductionAmount) > 0d)
                    {
                        spr80DD_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80DD.DeductionAmount);
                    }
                    // The dependent type goes in as a raw value. The dependent's PAN, Aadhaar,
                    // acknowledgement number and UDID go in as text.
                    spr80DD_Sheet1.Cells[RowCt2, 2].Value = ITR1JSON.ITR.ITR1.Schedule80DD.DependentType;
                    spr80DD_Sheet1.Cells[RowCt2, 3].Text = ITR1JSON.ITR.ITR1.Schedule80DD.DependentPan;
                    spr80DD_Sheet1.Cells[RowCt2, 4].Text = ITR1JSON.ITR.ITR1.Schedule80DD.DependentAadhaar;
                    if (Information.IsDate(ITR1JSON.ITR.ITR1.Schedule80DD.Form10IAFilingDate))
                    {
                        spr80DD_Sheet1.Cells[RowCt2, 5].Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                    }
                    spr80DD_Sheet1.Cells[RowCt2, 6].Text = ITR1JSON.ITR.ITR1.Schedule80DD.Form10IAAckNum;
                    spr80DD_Sheet1.Cells[RowCt2, 7].Text = ITR1JSON.ITR.ITR1.Schedule80DD.UDIDNum;
                    RowCt2 += 1;
                }
                RowCt2 = 0;
                // Same single-row pattern as 80DD, with columns for nature, amount when positive,
                // Form10IA filing date, acknowledgement number and UDID, and no dependent columns.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80U))
                {
                    if (RowCt2 >= (spr80U_Sheet1.RowCount - 1))
                    {
                        spr80U_Sheet1.RowCount += 1;
                    }
                    spr80U_Sheet1.Cells[RowCt2, 0].Value = ITR1JSON.ITR.ITR1.Schedule80U.NatureOfDisability;
                    if (Conversion.Val(ITR1JSON.ITR.ITR1.Schedule80U.DeductionAmount) > 0d)
                    {
                        spr80U_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(ITR1JSON.ITR.ITR1.Schedule80U.DeductionAmount);
                    }
                    if (Information.IsDate(ITR1JSON.ITR.ITR1.Schedule80U.Form10IAFilingDate))
                    {
                        spr80U_Sheet1.Cells[RowCt2, 2].Text = Strings.Format(Conversions.ToDate(ITR1JSON.ITR.ITR1.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                    }
                    spr80U_Sheet1.Cells[RowCt2, 3].Text = ITR1JSON.ITR.ITR1.Schedule80U.Form10IAAckNum;
                    spr80U_Sheet1.Cells[RowCt2, 4].Text = ITR1JSON.ITR.ITR1.Schedule80U.UDIDNum;
                    RowCt2 += 1;
                }
                RowCt2 = 0;
                // Each 80GGC donation becomes a row under the index-based growth rule: date when
                // parseable, cash, other modes, total, eligible amount, transaction reference and
                // IFSC.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80GGC))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails))
                    {
                        foreach (var sch80dtls in ITR1JSON.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails)
                        {
                            if (RowCt2 >= (spr80GGC_Sheet1.RowCount - 1))
                            {
                                spr80GGC_Sheet1.RowCount += 1;
                            }
                            if (Information.IsDate(sch80dtls.DonationDate))
                            {
                                spr80GGC_Sheet1.Cells[RowCt2, 0].Text = Strings.Format(Conversions.ToDate(sch80dtls.DonationDate), "dd/MM/yyyy");
                            }
                            spr80GGC_Sheet1.Cells[RowCt2, 1].Text = Conversions.ToString(sch80dtls.DonationAmtCash);
                            spr80GGC_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(sch80dtls.DonationAmtOtherMode);
                            spr80GGC_Sheet1.Cells[RowCt2, 3].Text = Conversions.ToString(sch80dtls.DonationAmt);
                            spr80GGC_Sheet1.Cells[RowCt2, 4].Text = Conversions.ToString(sch80dtls.EligibleDonationAmt);
                            spr80GGC_Sheet1.Cells[RowCt2, 5].Text = sch80dtls.TransactionRefNum;
                            spr80GGC_Sheet1.Cells[RowCt2, 6].Text = sch80dtls.IFSCCode;
                            RowCt2 += 1;
                        }
                    }
                }
                // The 80GGC sheet's change handler runs once after the fill, as for exempt income.
                // The call is outside the schedule check, so it also runs when no 80GGC data was
                // loaded.
                spr80GGC_Change(null, null);
                RowCt2 = 0;
                // TDS on salary uses count-based growth. Each employer row holds TAN, name, income
                // chargeable under salaries and TDS. The total box is set whenever TDSonSalaries
                // exists.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TDSonSalaries))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TDSonSalaries.TDSonSalary))
                    {
                        foreach (var ItrDispTds in ITR1JSON.ITR.ITR1.TDSonSalaries.TDSonSalary)
                        {
                            if (ITR1JSON.ITR.ITR1.TDSonSalaries.TDSonSalary.Count >= (sprTDS16AB_Sheet1.RowCount - 1))
                            {
                                sprTDS16AB_Sheet1.RowCount += 1;
                            }
                            sprTDS16AB_Sheet1.Cells[RowCt2, 0].Text = ItrDispTds.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTDS16AB_Sheet1.Cells[RowCt2, 1].Text = ItrDispTds.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTDS16AB_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(ItrDispTds.IncChrgSal);
                            sprTDS16AB_Sheet1.Cells[RowCt2, 3].Text = Conversions.ToString(ItrDispTds.TotalTDSSal);
                            RowCt2 += 1;
                        }
                    }
                    txtTotTaxDeductedFrmSal.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries);
                }
                RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TDSonOthThanSals))
                {
                    // Other-than-salary TDS rows are loaded only when the file's total is
                    // positive. A block with a zero total leaves the grid and both total boxes
                    // unchanged.
                    if (Conversion.Val(ITR1JSON.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals) > 0d)
                    {
                        // TAmtPaid adds up the TotTDSOnAmtPaid values as read back from column 4,
                        // rounding to a whole number after each addition. For example, 1200.4 and
                        // then 800.7 give 1200 and then 2001. The sum goes to
                        // txtTotTaxDctdOthThanSal, while txtTotAmtClaimed takes the file's
                        // TotalTDSonOthThanSals.
                        int TAmtPaid = 0;

                        foreach (var ItrDispTds in ITR1JSON.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal)
                        {
                            if (ITR1JSON.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Count >= (sprTDS16A_Sheet1.RowCount - 1))
                            {
                                sprTDS16A_Sheet1.RowCount += 1;
                            }
                            // Row columns are TAN, deductor name, amount for deduction, deduction
                            // year, total TDS on that amount, and the part claimed. The last three
                            // are stored as raw values.
                            sprTDS16A_Sheet1.Cells[RowCt2, 0].Text = ItrDispTds.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTDS16A_Sheet1.Cells[RowCt2, 1].Text = ItrDispTds.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTDS16A_Sheet1.Cells[RowCt2, 2].Text = Conversions.ToString(ItrDispTds.AmtForTaxDeduct);
                            sprTDS16A_Sheet1.Cells[RowCt2, 3].Value = ItrDispTds.DeductedYr;                           
                            sprTDS16A_Sheet1.Cells[RowCt2, 4].Value = ItrDispTds.TotTDSOnAmtPaid;
                            sprTDS16A_Sheet1.Cells[RowCt2, 5].Value = ItrDispTds.ClaimOutOfTotTDSOnAmtPaid;
                            TAmtPaid = (int)System.Math.Round(TAmtPaid + Conversion.Val(sprTDS16A_Sheet1.Cells[RowCt2, 4].Value));
                            RowCt2 += 1;
                        }
                        txtTotAmtClaimed.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals);
                        txtTotTaxDctdOthThanSal.Text = Conversions.ToString(TAmtPaid);
                    }
                }
                // Rent TDS rows hold tenant PAN, Aadhaar, name, gross receipt, deduction year, TDS
                // deducted and TDS claimed, with count-based growth. The total box is set whenever
                // the schedule exists.
                RowCt2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ScheduleTDS3Dtls))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details))
                    {
                        foreach (var tds26 in ITR1JSON.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details)
                        {
                            if (ITR1JSON.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Count >= (sprTDS26QC_Sheet1.RowCount - 1))
                            {
                                sprTDS26QC_Sheet1.RowCount += 1;
                            }
                            sprTDS26QC_Sheet1.Cells[RowCt2, 0].Text = tds26.PANofTenant;
                            sprTDS26QC_Sheet1.Cells[RowCt2, 1].Text = tds26.AadhaarofTenant;
                            sprTDS26QC_Sheet1.Cells[RowCt2, 2].Text = tds26.NameOfTenant;
                            sprTDS26QC_Sheet1.Cells[RowCt2, 3].Text = Conversions.ToString(tds26.GrsRcptToTaxDeduct);
                            sprTDS26QC_Sheet1.Cells[RowCt2, 4].Text = tds26.DeductedYr;
                            sprTDS26QC_Sheet1.Cells[RowCt2, 5].Text = Conversions.ToString(tds26.TDSDeducted);
                            sprTDS26QC_Sheet1.Cells[RowCt2, 6].Text = Conversions.ToString(tds26.TDSClaimed);
                            RowCt2 += 1;
                        }
                    }
                    txtTDS26QC.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details);
                }

                // TCS uses its own counter, Rw2. Each row holds collector TAN and name, amount
                // collected, collection year, total TCS and the part claimed this year.
                int Rw2 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ScheduleTCS))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.ScheduleTCS.TCS))
                    {
                        foreach (var tcs in ITR1JSON.ITR.ITR1.ScheduleTCS.TCS)
                        {
                            if (ITR1JSON.ITR.ITR1.ScheduleTCS.TCS.Count >= (sprTCS_Sheet1.RowCount - 1))
                            {
                                sprTCS_Sheet1.RowCount += 1;
                            }
                            sprTCS_Sheet1.Cells[Rw2, 0].Text = tcs.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTCS_Sheet1.Cells[Rw2, 1].Text = tcs.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTCS_Sheet1.Cells[Rw2, 2].Text = Conversions.ToString(tcs.AmtTaxCollected);
                            sprTCS_Sheet1.Cells[Rw2, 3].Text = tcs.CollectedYr;
                            sprTCS_Sheet1.Cells[Rw2, 4].Text = Conversions.ToString(tcs.TotalTCS);
                            sprTCS_Sheet1.Cells[Rw2, 5].Text = Conversions.ToString(tcs.AmtTCSClaimedThisYear);
                            Rw2 += 1;
                        }
                    }
                    txtTotalTCS.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.ScheduleTCS.TotalSchTCS);
                }
                // Rw3 indexes the tax payment grid. Payment type is written only when present. BSR
                // code, deposit date (only if it parses), challan serial number and amount follow.
                int Rw3 = 0;
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TaxPayments))
                {
                    if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TaxPayments.TaxPayment))
                    {
                        foreach (var txpaymt in ITR1JSON.ITR.ITR1.TaxPayments.TaxPayment)
                        {
                            if (ITR1JSON.ITR.ITR1.TaxPayments.TaxPayment.Count >= (sprTxPayment_Sheet1.RowCount - 1))
                            {
                                sprTxPayment_Sheet1.RowCount += 1;
                            }
                            if (!Information.IsNothing(txpaymt.PaymentType))                            
                                sprTxPayment_Sheet1.Cells[Rw3, 0].Text = txpaymt.PaymentType;
                            sprTxPayment_Sheet1.Cells[Rw3, 1].Text = txpaymt.BSRCode;
                            if (Information.IsDate(txpaymt.DateDep))
                            {
                                sprTxPayment_Sheet1.Cells[Rw3, 2].Text = Strings.Format(Conversions.ToDate(txpaymt.DateDep), "dd/MM/yyyy");
                            }
                            sprTxPayment_Sheet1.Cells[Rw3, 3].Text = Conversions.ToString(txpaymt.SrlNoOfChaln);
                            sprTxPayment_Sheet1.Cells[Rw3, 4].Text = Conversions.ToString(txpaymt.Amt);
                            Rw3 += 1;
                        }
                    }
                    txtTotAdvTxAmt.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxPayments.TotalTaxPayments);
                }

                // Verification name, father's name, PAN and place are copied as text, and nulls
                // clear the boxes.
                txtFullName.Text = ITR1JSON.ITR.ITR1.Verification.Declaration.AssesseeVerName;
                txtFatherName.Text = ITR1JSON.ITR.ITR1.Verification.Declaration.FatherName;
                txtVerificationPAN.Text = ITR1JSON.ITR.ITR1.Verification.Declaration.AssesseeVerPAN;
                txtFormPlace.Text = ITR1JSON.ITR.ITR1.Verification.Place;
                // Capacity "S" selects item 0 and "R" selects item 1. A null becomes an empty
                // string and leaves the selection unchanged.
                switch (ITR1JSON.ITR.ITR1.Verification.Capacity ?? "")
                {
                    case "S":
                        {
                            cboCapacity.SelectedIndex = 0;
                            break;
                        }
                    case "R":
                        {
                            cboCapacity.SelectedIndex = 1;
                            break;
                        }
                }
                // Preparer details are optional. Without them, the ID, name and amount boxes keep
                // their earlier contents.
                if (!Information.IsNothing(ITR1JSON.ITR.ITR1.TaxReturnPreparer))
                {
                    txtTRPIDNo.Text = ITR1JSON.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP;
                    txtNameOfTRP.Text = ITR1JSON.ITR.ITR1.TaxReturnPreparer.NameOfTRP;
                    txtTRPAmount.Text = Conversions.ToString(ITR1JSON.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov);
                }
                // Re-attaching here pairs with the detach at the top of the block, so later user
                // changes to the return type run the handler again. Each += adds one more
                // subscription.
                cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
            }
        }
    }
}
