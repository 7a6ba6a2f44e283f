/*
 * Reads an ITR-1 return saved as JSON and copies its contents into this form's text boxes, combo
 * boxes and spreadsheet grids. The steps run in the form's order: personal details, filing status,
 * income heads, Chapter VI-A deductions, the deduction schedules, tax computation, taxes paid,
 * verification, and the updated-return parts A and B. The whole file is deserialized once into an
 * ITR1U_25MainJson tree, and ImportJSon then walks that tree from top to bottom. Optional sections
 * are guarded by null checks, and list sections fill their grids one row at a time, growing the
 * sheet as they go. A few codes become combo indexes or Yes/No text, and several grid change
 * handlers are called directly once their rows are written.
 */
using System;
using System.IO;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR1U_25 : System.Windows.Forms.Form
	{
        //Import Json
        private void ImportJSon(string Jsonpath)
        {
            // j is the one row cursor shared by every grid filled below. Each list section sets it
            // back to 0 before its loop and adds one per row it uses. That reset is what keeps one
            // section's row count from shifting the next section's rows, so a new section should
            // start the same way.
            int j;
            var _with1 = new ITR1U_25MainJson();
            // File.ReadAllText loads the whole file as text, and JsonConvert maps its properties
            // onto ITR1U_25MainJson by name. JSON properties with no matching member are skipped
            // by Newtonsoft's default settings. Nothing in this method catches exceptions, so a
            // missing or unreadable path, or malformed JSON, raises out of ImportJSon before any
            // control is touched.
            _with1 = JsonConvert.DeserializeObject<ITR1U_25MainJson>(File.ReadAllText(Jsonpath));
            // Only a file with an ITR root node is imported. Without one, the method ends without
            // changing any control and without touching the return-type handler.
            if (_with1.ITR != null)
            {
                // The return-type combo's SelectedIndexChanged handler is detached so that setting
                // controls during the load cannot run cboReturnType_SelectedIndexChanged partway
                // through. The same handler is added back as the last statement of this branch, so
                // the two must stay paired around all the loading work below.
                cboReturnType.SelectedIndexChanged -= new System.EventHandler(cboReturnType_SelectedIndexChanged);
                // An ITR node whose ITR1 child is absent means the JSON holds some other return
                // form. The user gets a message asking for an ITR-1 file, and nothing further is
                // read.
                if (Information.IsNothing(_with1.ITR.ITR1))
                {
                    TPITRMod1.ShowErrorMessage("Please select ITR-1 Json file.");
                    return;
                }
                // First and middle names are written only when the file has them, so a file
                // without them keeps whatever those boxes already held. The surname, PAN and
                // address lines below are assigned without any such test.
                if (!Information.IsNothing(_with1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName))
                {
                    txtFirstName.Text = _with1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName;
                }
                if (!Information.IsNothing(_with1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName))
                {
                    txtMiddleName.Text = _with1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName;
                }
                txtLastName.Text = _with1.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName;
                txtPAN.Text = _with1.ITR.ITR1.PersonalInfo.PAN;
                // The four address boxes map one to one onto residence number, residence name,
                // road or street, and locality or area, in that order.
                txtAddress1.Text = _with1.ITR.ITR1.PersonalInfo.Address.ResidenceNo;
                txtAddress2.Text = _with1.ITR.ITR1.PersonalInfo.Address.ResidenceName;
                txtAddress3.Text = _with1.ITR.ITR1.PersonalInfo.Address.RoadOrStreet;
                txtAddress4.Text = _with1.ITR.ITR1.PersonalInfo.Address.LocalityOrArea;
                txtCity.Text = _with1.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict;

                // The state arrives as a code, and TPITRMod1.DecodeState turns it into the text
                // the state combo shows. The same decoder turns donee state codes into text in the
                // 80G and 80GGA grids further down.
                cboState.Text = TPITRMod1.DecodeState((_with1.ITR.ITR1.PersonalInfo.Address.StateCode));
                // Conversions.ToString turns the PIN and mobile number into text before they reach
                // the boxes. Email and Aadhaar, next, pass through TPITRMod1.TrimSpaces instead,
                // unlike most other text fields, which are copied as given.
                txtPIN.Text = Conversions.ToString(_with1.ITR.ITR1.PersonalInfo.Address.PinCode);
                txtMobileNo1.Text = Conversions.ToString(_with1.ITR.ITR1.PersonalInfo.Address.MobileNo);
                txtEmail.Text = TPITRMod1.TrimSpaces(_with1.ITR.ITR1.PersonalInfo.Address.EmailAddress);

                // The birth date is written only when Information.IsDate accepts it. If it does
                // not parse, the masked box keeps its earlier content instead of raising an error.
                if (Information.IsDate(_with1.ITR.ITR1.PersonalInfo.DOB))
                {
                    // Conversions.ToDate parses the text under the current culture, and
                    // Strings.Format rewrites it as day/month/year. In a .NET custom date pattern
                    // each slash stands for the culture's date separator. Every other date in this
                    // method is formatted with the same pattern.
                    mskDOB.Text = Strings.Format(Conversions.ToDate(_with1.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy");
                }
                txtAadharNo.Text = TPITRMod1.TrimSpaces(_with1.ITR.ITR1.PersonalInfo.AadhaarCardNo);
                // clsITRItems.EmployerCategory converts the file's employer category code into the
                // text the category combo displays.
                cboEmployerCategory.Text = clsITRItems.EmployerCategory((_with1.ITR.ITR1.PersonalInfo.EmployerCategory));
                // ReturnFileSec is matched against fixed codes, and each one selects a fixed combo
                // position: 11→0, 12→1, 13→2, 14→3, 17→4, 18→5, 20→6, 16→7, 21→8. The index
                // follows the combo's item order, not numeric order, so 16 lands at index 7, after
                // 20. A code not in this list leaves the current selection as it was.
                if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("11")))
                {
                    cboReturnCode.SelectedIndex = 0;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("12")))
                {
                    cboReturnCode.SelectedIndex = 1;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("13")))
                {
                    cboReturnCode.SelectedIndex = 2;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("14")))
                {
                    cboReturnCode.SelectedIndex = 3;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("17")))
                {
                    cboReturnCode.SelectedIndex = 4;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("18")))
                {
                    cboReturnCode.SelectedIndex = 5;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("20")))
                {
                    cboReturnCode.SelectedIndex = 6;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("16")))
                {
                    cboReturnCode.SelectedIndex = 7;
                }
                else if ((_with1.ITR.ITR1.FilingStatus.ReturnFileSec == Conversions.ToInteger("21")))
                {
                    cboReturnCode.SelectedIndex = 8;
                }

                // OptOutNewTaxRegime sets two combos as mirror images. "Y" shows opt-out Yes and
                // new regime No, and "N" does the reverse. The comparison is binary and so
                // case-sensitive. Any other value, null included, leaves both combos untouched.
                if (Operators.CompareString(_with1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                {
                    cboNewregmOUT.Text = "Yes";
                    cboNewTaxRegime.Text = "No";
                }
                else if (Operators.CompareString(_with1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "N", false) == 0)
                {
                    cboNewregmOUT.Text = "No";
                    cboNewTaxRegime.Text = "Yes";
                }
                // Unlike the regime flag, this flag always gives an answer. Anything but an exact
                // "Y", including null, which CompareString treats as an empty string, shows "No".
                if (Operators.CompareString(_with1.ITR.ITR1.FilingStatus.SeventhProvisio139, "Y", false) == 0)
                {
                    cboSevenProvo.Text = "Yes";
                }
                else
                {
                    cboSevenProvo.Text = "No";
                }
                // The travel flag and the electricity flag below follow one pattern. "Y" sets the
                // combo to Yes and fills the matching amount box; "N" sets the combo to No and
                // leaves the amount box alone. Any other value, or null, matches no case and
                // changes neither control.
                switch (_with1.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg)
                {
                    case "Y":
                        cboTravelExpenses.Text = "Yes";
                        txtTravelExpenses.Text = Conversions.ToString(_with1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii);
                        break;
                    case "N":
                        cboTravelExpenses.Text = "No";
                        break;
                }
                switch (_with1.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg)
                {
                    case "Y":
                        cboElectric.Text = "Yes";
                        // The electricity amount comes from AmtSeventhProvisio139iii, just as the
                        // travel amount above comes from AmtSeventhProvisio139ii. Each amount is
                        // written only on a "Y".
                        txtElectric.Text = Conversions.ToString(_with1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii);
                        break;
                    case "N":
                        cboElectric.Text = "No";
                        break;
                }
                // This clause iv flag falls back to "No" for any value other than an exact "Y",
                // the same way as the seventh-proviso flag.
                if (Operators.CompareString(_with1.ITR.ITR1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
                {
                    cboclauseiv7provisio139i.Text = "Yes";
                }
                else
                {
                    cboclauseiv7provisio139i.Text = "No";
                }
                // Each clause iv detail fills one grid row: its nature code goes into column 0 as
                // a cell value, and its amount into column 1 as text.
                if (!Information.IsNothing(_with1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls))
                {
                    j = 0;
                    foreach (var _with2 in _with1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls)
                    {
                        // Before writing row j, the sheet gains one row whenever j has reached its
                        // last row, so one empty row always stays below the data. With a 2-row
                        // sheet and three entries: j=0 writes row 0; at j=1, 1 >= 1 raises
                        // RowCount to 3; at j=2, 2 >= 2 raises it to 4, leaving row 3 spare. Most
                        // grids below use this same test.
                        if (j >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                        {
                            sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                        }
                        // Code-like columns are assigned through Value and amounts through Text,
                        // here and in most grids below. Keep that split when adding columns so the
                        // new ones match the cells next to them.
                        sprclauseiv7provisio139iType_Sheet1.Cells[j, 0].Value = _with2.clauseiv7provisio139iNature;
                        sprclauseiv7provisio139iType_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with2.clauseiv7provisio139iAmount);
                        j += 1;
                    }
                }
                // The acknowledgement and notice numbers are copied as stored.
                txtAcknowNo.Text = _with1.ITR.ITR1.FilingStatus.ReceiptNo;
                txtNoticeNumber.Text = _with1.ITR.ITR1.FilingStatus.NoticeNo;
                if ((Information.IsDate(_with1.ITR.ITR1.FilingStatus.OrigRetFiledDate)) && (Information.IsDate(_with1.ITR.ITR1.FilingStatus.OrigRetFiledDate)))
                {
                    // The original filing date goes into txtRetDate, and the notice and due dates
                    // below are handled the same way. Each is written only when it parses as a
                    // date, so a bad value keeps the control's earlier text.
                    txtRetDate.Text = Strings.Format(Conversions.ToDate(_with1.ITR.ITR1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
                }
                if ((Information.IsDate(_with1.ITR.ITR1.FilingStatus.NoticeDateUnderSec)))
                {
                    mskNoticeDate.Text = Strings.Format(Conversions.ToDate(_with1.ITR.ITR1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
                }
                if ((Information.IsDate(_with1.ITR.ITR1.FilingStatus.ItrFilingDueDate)))
                {
                    cboITRDueDate.Text = Strings.Format(Conversions.ToDate(_with1.ITR.ITR1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
                }
                // Gross salary, perquisites and profits in lieu of salary are shown as stored in
                // the file. This method does not add them up or check them against the net and
                // income figures further down.
                txtSal.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.Salary);
                txtSalPer.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue);
                txtSalLieu.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary);
                // The 89A notified income total is set first. Its breakdown then fills sprSal89A,
                // one row per entry, with the country code in column 0 and the amount in column 1,
                // both as cell values.
                txtSalNotified89A.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A);
                if (!Information.IsNothing(_with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType))
                {
                    j = 0;
                    foreach (var _with3 in _with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType)
                    {
                        if (j >= sprSal89A_Sheet1.RowCount - 1)
                        {
                            sprSal89A_Sheet1.RowCount += 1;
                        }
                        sprSal89A_Sheet1.Cells[j, 0].Value = _with3.NOT89ACountrycode;
                        sprSal89A_Sheet1.Cells[j, 1].Value = _with3.NOT89AAmount;
                        j += 1;
                    }
                }

                txtSalOthNotified89A.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A);
                // Total exempt allowances come from AllwncExemptUs10.TotalAllwncExemptUs10. The
                // per-allowance rows that follow come from the Dtls list under the same node.
                txtSalAllow.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10);
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls))
                {
                    foreach (var _with4 in _with1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        // This grid's growth test compares the list's Count, not j, with RowCount
                        // - 1, so the sheet gains a row on each pass while the count stays at or
                        // above that value. Three allowances on a 2-row sheet: 3 >= 1 makes 3
                        // rows, 3 >= 2 makes 4, 3 >= 3 makes 5, leaving two spare rows after rows
                        // 0 to 2. The 80G, TDS, TCS and tax-payment grids test the same way.
                        if (_with1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= sprSalAllowance_Sheet1.RowCount - 1)
                        {
                            sprSalAllowance_Sheet1.RowCount += 1;
                        }
                        // The allowance columns are: 0 the nature code, 1 the free-text nature
                        // used for other kinds, and 2 the amount. All three are set as cell
                        // values.
                        sprSalAllowance_Sheet1.Cells[j, 0].Value = _with4.SalNatureDesc;
                        sprSalAllowance_Sheet1.Cells[j, 1].Value = _with4.SalOthNatOfInc;
                        sprSalAllowance_Sheet1.Cells[j, 2].Value = _with4.SalOthAmount;
                        j += 1;
                    }
                }
                // Relief, net salary, the three section 16 deductions and income from salary are
                // taken from the file, not computed from the boxes above. If the file's figures
                // disagree with those boxes, the form shows both as they are.
                txtIncreliefus89A.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A); ;
                txtSalNet.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.NetSalary);
                txtSal16iaDed.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia);
                txtSal16iiDed.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii);
                txtSal16iiiDed.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii);
                txtSalIncome.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal);
                // The house property type is a one-letter code: "S" selects index 1, "L" selects 0
                // and "D" selects 2, so the combo order differs from the order of the tests. A
                // null or any other code leaves the current selection.
                if ((_with1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP != null))
                {
                    if (Operators.CompareString(_with1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "S", false) == 0)
                    {
                        cboHPType.SelectedIndex = 1;
                    }
                    else if (Operators.CompareString(_with1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "L", false) == 0)
                    {
                        cboHPType.SelectedIndex = 0;
                    }
                    else if (Operators.CompareString(_with1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "D", false) == 0)
                    {
                        cboHPType.SelectedIndex = 2;
                    }
                }
                // Rent received, tax paid to the local authority, annual value, the 30 percent
                // standard deduction, interest, and arrears or unrealized rent fill their boxes
                // directly. TotalIncomeOfHP is shown as stored, not recomputed from them.
                txtHPRent.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived);
                txtHPMuncipal.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth);
                txtHPAnnu.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue);
                txtHP30.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction);
                txtHpInterest.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable);
                txtHPUnrealiseRent.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd);
                txtHouseIncome.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP);
                txtOtherIncome.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc);
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc))
                {
                    // Each other-source entry fills one sprOS row: the nature code as a value in
                    // column 0, the free-text nature in column 1, and the amount in column 2. Two
                    // nature codes, DIV and NOT89A, get extra handling below after the common
                    // columns are written.
                    foreach (var _with5 in _with1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc)
                    {
                        if (j >= sprOS_Sheet1.RowCount - 1)
                        {
                            sprOS_Sheet1.RowCount += 1;
                        }
                        sprOS_Sheet1.Cells[j, 0].Value = _with5.OthSrcNatureDesc;
                        sprOS_Sheet1.Cells[j, 1].Text = _with5.OthSrcOthNatOfInc;
                        sprOS_Sheet1.Cells[j, 2].Value = _with5.OthSrcOthAmount;
                        string objVal = _with5.OthSrcNatureDesc;
                        // A DIV entry writes its five date-range amounts into row 0 of the accrual
                        // grid, in columns 1 to 5. The row is fixed rather than taken from j, so
                        // if the list holds more than one DIV entry, the last one's figures are
                        // the ones that stay.
                        if (Operators.CompareString(objVal, "DIV", false) == 0)
                        {
                            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(_with5.DividendInc.DateRange.Upto15Of6);
                            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(_with5.DividendInc.DateRange.Upto15Of9);
                            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(_with5.DividendInc.DateRange.Up16Of9To15Of12);
                            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(_with5.DividendInc.DateRange.Up16Of12To15Of3);
                            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(_with5.DividendInc.DateRange.Up16Of3To31Of3);
                        }
                        // For an NOT89A entry, the cell type of row j is changed first. Then the
                        // free-text and amount columns just written are overwritten with the
                        // country name from clsITRItems.Get89ACountry and the 89A amount. All
                        // NOT89A items write into the same row j, so when there are several, only
                        // the last item's country and amount remain. Its date-range amounts go to
                        // accrual row 1.
                        if (Operators.CompareString(objVal, "NOT89A", false) == 0)
                        {
                            { var sprOS_Sheet1Ref = sprOS_Sheet1; TPITRMod1.Set80ComboCellTypeText("89A", (short)j, ref sprOS_Sheet1Ref); }
                            if (!Information.IsNothing(_with5.NOT89A))
                            {
                                foreach (var _with6 in _with5.NOT89A)
                                {
                                    sprOS_Sheet1.Cells[j, 1].Text = clsITRItems.Get89ACountry(_with6.NOT89ACountrycode);
                                    sprOS_Sheet1.Cells[j, 2].Value = _with6.NOT89AAmount;
                                }
                            }
                            sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(_with5.NOT89AInc.DateRange.Upto15Of6);
                            sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(_with5.NOT89AInc.DateRange.Upto15Of9);
                            sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(_with5.NOT89AInc.DateRange.Up16Of9To15Of12);
                            sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(_with5.NOT89AInc.DateRange.Up16Of12To15Of3);
                            sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(_with5.NOT89AInc.DateRange.Up16Of3To31Of3);
                        }
                        // j moves on once per entry, whatever its nature code, so the sprOS rows
                        // line up one to one with the list order.
                        j += 1;
                    }
                    // These four totals sit inside the OthersInc branch. A file without
                    // other-source details therefore leaves the 57(iia) deduction, the 89A
                    // other-source relief and both gross total boxes unchanged.
                    txtDed57iia.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia);
                    txtIncreliefus89AOS.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS);
                    txtGrossTotalIncome.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome);
                    txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A);
                }
                j = 0;
                // The deduction grid is set to exactly 20 rows, one for each of the twenty
                // sections tested below, so all of them fit without growing the sheet. Rows are
                // packed in order: a section takes the next row only when its claim is above zero.
                // With only 80C and 80D claimed, 80C lands in row 0 and 80D in row 1.
                sprDeduction_Sheet1.RowCount = 20;
                // Column 0 holds the section label, column 1 the user-claimed amount from
                // UsrDeductUndChapVIA, and column 2 the allowed amount from DeductUndChapVIA.
                // Conversion.Val reads the claim as a number, so a zero or empty claim adds no
                // row, even when the allowed amount is positive.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80C");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C);
                    j += 1;
                }
                // 80CCC and the two employee 80CCD rows below also put PRANNum in column 3. The
                // same PRAN value is repeated on each of those rows that is written.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80CCC");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80CCDEmployeeOrSE");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80CCD1B");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
                    j += 1;
                }
                // The employer 80CCD row fills only the label and the two amount columns; its
                // column 3 stays empty.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80CCDEmployer");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80D");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D);
                    j += 1;
                }
                // For 80DD, the row's cell type is set by the helper after both amounts are
                // written and before j advances, because the helper acts on row j.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80DD");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD);
                    { var sprDeduction_Sheet1Ref = sprDeduction_Sheet1; TPITRMod1.Set80ComboCellTypeText("80DD", (short)j, ref sprDeduction_Sheet1Ref); }
                    j += 1;
                }
                // The 80DDB row puts the disease name in column 4 as a value and sets the row's
                // cell type. Only after that does it write column 3 with the text from
                // get80DDBUserTypeText, so that text goes into the row's final cell type.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80DDB");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[j, 4].Value = _with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                    { var sprDeduction_Sheet1Ref = sprDeduction_Sheet1; TPITRMod1.Set80ComboCellTypeText("80DDB", (short)j, ref sprDeduction_Sheet1Ref); }
                    sprDeduction_Sheet1.Cells[j, 3].Text = TPITRMod1.get80DDBUserTypeText(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80E");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80EE");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80EEA");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80EEB");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80G");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G);
                    j += 1;
                }
                // The 80GG row puts Form10BAAckNum in column 3, the same column the 80CCC and
                // 80CCD rows use for the PRAN.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80GG");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum;
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80GGA");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80GGC");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80U");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80TTA");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA);
                    j += 1;
                }
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80TTB");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB);
                    j += 1;
                }
                // The last possible row is labelled 80CCH and is fed from the AnyOthSec80CCH
                // fields. With all twenty sections claimed, it lands in row 19, the last of the 20
                // rows set above.
                if (Conversion.Val(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = ("80CCH");
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH);
                    j += 1;
                }
                // The two Chapter VI-A totals are the user-claimed and the allowed figures as
                // stored in the file. They are not sums of the rows written above.
                txtDeduction.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions);
                txtTotalDeduction.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions);
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls))
                    {
                        // Each exempt income detail fills one row: the nature code in column 0 and
                        // the amount in column 2. Column 1, the free-text nature, is written only
                        // when the file has it, so otherwise the cell keeps its earlier content.
                        foreach (var _with7 in _with1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls)
                        {
                            if (j >= sprExemptIncome_Sheet1.RowCount - 1)
                            {
                                sprExemptIncome_Sheet1.RowCount += 1;
                            }
                            sprExemptIncome_Sheet1.Cells[j, 0].Value = _with7.NatureDesc;
                            if (!Information.IsNothing(_with7.OthNatOfInc))
                            {
                                sprExemptIncome_Sheet1.Cells[j, 1].Value = _with7.OthNatOfInc;
                            }
                            sprExemptIncome_Sheet1.Cells[j, 2].Value = _with7.OthAmount;
                            j += 1;
                        }
                    }
                }
                // The change handler is called directly, with a null sender and null event
                // arguments, once the grid holds the imported rows. The handler therefore runs
                // against the imported data and must not depend on either argument. The other
                // *_Change calls below follow the same pattern.
                sprExemptIncome_Change(null, null);
                // The tax computation figures are copied from the file as stored: tax payable, 87A
                // rebate, tax after rebate, cess, gross liability, section 89 relief, net
                // liability, interest, and tax plus interest.
                txtTaxPayableIncome.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable);
                txt87A.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.Rebate87A);
                txtTaxPayableAfterRebate.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate);
                txtEducationCess.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.EducationCess);
                txtTaxPlusSCEduCess.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability);
                txtRelief89.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.Section89);
                txtBalanceTaxPayable.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability);
                txtTotIntrstPayable.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay);
                // The four interest lines, for sections 234A, 234B and 234C and the 234F late
                // filing fee, are read from the nested IntrstPay object.
                txtInterest234A.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A);
                txtInterest234B.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B);
                txtInterest234C.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C);
                txtInterest234F.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F);
                txtTotTxplsIntrst.Text = Conversions.ToString(_with1.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay);
                // Advance tax, TDS, TCS, self-assessment tax and their total come from
                // TaxPaid.TaxesPaid and go to the taxes-paid boxes unchanged.
                txtAdvTaxPaid.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax);
                txtTDSPaid.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.TaxesPaid.TDS);
                txtTCSPaid.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.TaxesPaid.TCS);
                txtSATaxPaid.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax);
                txtTotalTaxPaid.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid);
                // blnDoNotRoundChallan is a form field. It is set to true just before the balance
                // payable box is written, and nothing in this method sets it back.
                blnDoNotRoundChallan = true;
                txtTaxPayable.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPaid.BalTaxPayable);
                txtRefund.Text = Conversions.ToString(_with1.ITR.ITR1.Refund.RefundDue);
                j = 0;
                // Each bank account fills one sprSchBA row: IFSC, bank name and account number as
                // text, and the account type as a cell value. The refund-use column is set
                // separately below.
                foreach (var _with8 in _with1.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    if (j >= sprSchBA_Sheet1.RowCount - 1)
                    {
                        sprSchBA_Sheet1.RowCount += 1;
                    }
                    sprSchBA_Sheet1.Cells[j, 0].Text = _with8.IFSCCode;
                    sprSchBA_Sheet1.Cells[j, 1].Text = _with8.BankName;
                    sprSchBA_Sheet1.Cells[j, 2].Text = _with8.BankAccountNo;
                    sprSchBA_Sheet1.Cells[j, 3].Value = _with8.AccountType;
                    // UseForRefund arrives as the strings "true" or "false" and is shown as Yes or
                    // No. The test is case-sensitive, so "True", null or any other value leaves
                    // column 4 untouched.
                    if (Operators.CompareString(_with8.UseForRefund, "true", false) == 0)
                    {
                        sprSchBA_Sheet1.Cells[j, 4].Text = "Yes";
                    }
                    else if (Operators.CompareString(_with8.UseForRefund, "false", false) == 0)
                    {
                        sprSchBA_Sheet1.Cells[j, 4].Text = "No";
                    }
                    j += 1;
                }
                j = 0;
                // Schedule80G has four donation categories, and each fills its own grid, A to D,
                // plus four total boxes. All four grids share one column layout: 0 name, 1
                // address, 2 city, 3 decoded state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9
                // total, 10 eligible. The columns are written in a different order from their
                // numbering.
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don100Percent))
                    {
                        if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan))
                        {
                            foreach (var _with9 in _with1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan)
                            {
                                if (_with1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1)
                                {
                                    spr80GA_Sheet1.RowCount += 1;
                                }
                                spr80GA_Sheet1.Cells[j, 0].Text = _with9.DoneeWithPanName;
                                spr80GA_Sheet1.Cells[j, 5].Text = _with9.DoneePAN;
                                spr80GA_Sheet1.Cells[j, 6].Text = _with9.ArnNbr;
                                spr80GA_Sheet1.Cells[j, 1].Text = _with9.AddressDetail.AddrDetail;
                                spr80GA_Sheet1.Cells[j, 2].Text = _with9.AddressDetail.CityOrTownOrDistrict;
                                spr80GA_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_with9.AddressDetail.StateCode);
                                spr80GA_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with9.AddressDetail.PinCode);
                                spr80GA_Sheet1.Cells[j, 7].Text = Conversions.ToString(_with9.DonationAmtCash);
                                spr80GA_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with9.DonationAmtOtherMode);
                                spr80GA_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with9.DonationAmt);
                                spr80GA_Sheet1.Cells[j, 10].Text = Conversions.ToString(_with9.EligibleDonationAmt);
                                j += 1;
                            }
                        }
                        // The category totals are written whenever the category exists, even if it
                        // has no donee list. A category with totals but no donees still fills
                        // these four boxes.
                        txtCashDonationA.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash);
                        txtOthDonationA.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                        txtAmtDonationA.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent);
                        txtELgAmtDonationA.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                    }
                    // j goes back to 0 before each category because each one fills its own grid,
                    // starting from row 0.
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd))
                    {
                        if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                        {
                            foreach (var _with10 in _with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                            {
                                if (_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1)
                                {
                                    spr80GB_Sheet1.RowCount += 1;
                                }
                                spr80GB_Sheet1.Cells[j, 0].Text = _with10.DoneeWithPanName;
                                spr80GB_Sheet1.Cells[j, 5].Text = _with10.DoneePAN;
                                spr80GB_Sheet1.Cells[j, 6].Text = _with10.ArnNbr;
                                spr80GB_Sheet1.Cells[j, 1].Text = _with10.AddressDetail.AddrDetail;
                                spr80GB_Sheet1.Cells[j, 2].Text = _with10.AddressDetail.CityOrTownOrDistrict;
                                spr80GB_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_with10.AddressDetail.StateCode);
                                spr80GB_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with10.AddressDetail.PinCode);
                                spr80GB_Sheet1.Cells[j, 7].Text = Conversions.ToString(_with10.DonationAmtCash);
                                spr80GB_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with10.DonationAmtOtherMode);
                                spr80GB_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with10.DonationAmt);
                                spr80GB_Sheet1.Cells[j, 10].Text = Conversions.ToString(_with10.EligibleDonationAmt);
                                j += 1;
                            }
                        }
                        txtCashDonationB.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                        txtOthDonationB.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                        txtAmtDonationB.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                        txtELgAmtDonationB.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                    }
                    // The 100 percent approval-required donees fill grid C with the same column
                    // layout and the same Count-based growth test as grids A and B.
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd))
                    {
                        if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                        {
                            foreach (var _with11 in _with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                            {
                                if (_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1)
                                {
                                    spr80GC_Sheet1.RowCount += 1;
                                }
                                spr80GC_Sheet1.Cells[j, 0].Text = _with11.DoneeWithPanName;
                                spr80GC_Sheet1.Cells[j, 5].Text = _with11.DoneePAN;
                                spr80GC_Sheet1.Cells[j, 6].Text = _with11.ArnNbr;
                                spr80GC_Sheet1.Cells[j, 1].Text = _with11.AddressDetail.AddrDetail;
                                spr80GC_Sheet1.Cells[j, 2].Text = _with11.AddressDetail.CityOrTownOrDistrict;
                                spr80GC_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_with11.AddressDetail.StateCode);
                                spr80GC_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with11.AddressDetail.PinCode);
                                spr80GC_Sheet1.Cells[j, 7].Text = Conversions.ToString(_with11.DonationAmtCash);
                                spr80GC_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with11.DonationAmtOtherMode);
                                spr80GC_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with11.DonationAmt);
                                spr80GC_Sheet1.Cells[j, 10].Text = Conversions.ToString(_with11.EligibleDonationAmt);
                                j += 1;
                            }
                        }
                        txtCashDonationC.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                        txtOthDonationC.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                        txtAmtDonationC.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                        txtELgAmtDonationC.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                    }
                    // The 50 percent approval-required donees fill grid D, the last of the four
                    // 80G categories.
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd))
                    {
                        if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                        {
                            foreach (var _with12 in _with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                            {
                                if (_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1)
                                {
                                    spr80GD_Sheet1.RowCount += 1;
                                }
                                spr80GD_Sheet1.Cells[j, 0].Text = _with12.DoneeWithPanName;
                                spr80GD_Sheet1.Cells[j, 5].Text = _with12.DoneePAN;
                                spr80GD_Sheet1.Cells[j, 6].Text = _with12.ArnNbr;
                                spr80GD_Sheet1.Cells[j, 1].Text = _with12.AddressDetail.AddrDetail;
                                spr80GD_Sheet1.Cells[j, 2].Text = _with12.AddressDetail.CityOrTownOrDistrict;
                                spr80GD_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_with12.AddressDetail.StateCode);
                                spr80GD_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with12.AddressDetail.PinCode);
                                spr80GD_Sheet1.Cells[j, 7].Text = Conversions.ToString(_with12.DonationAmtCash);
                                spr80GD_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with12.DonationAmtOtherMode);
                                spr80GD_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with12.DonationAmt);
                                spr80GD_Sheet1.Cells[j, 10].Text = Conversions.ToString(_with12.EligibleDonationAmt);
                                j += 1;
                            }
                        }
                        txtCashDonationd.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                        txtOthDonationD.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                        txtAmtDonationD.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                        txtELgAmtDonationD.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                    }
                    // The four overall 80G totals (cash, other mode, total and eligible) are
                    // written whenever Schedule80G exists, whether or not any category is present.
                    txtTotalCashDonat80G.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash);
                    txtTotalOthDonat80G.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode);
                    txtTotalDonat80G.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.TotalDonationsUs80G);
                    txtTotEligibleDonat80G.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G);
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80GGA))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                    {
                        // Each 80GGA donation fills one row: the clause as a value in column 0,
                        // then donee name, address, city, decoded state, PIN and PAN in columns 1
                        // to 6. The cash amount goes to column 7, other mode to 8, the total to 9
                        // and the eligible amount to 10.
                        foreach (var _with13 in _with1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                        {
                            if (j >= spr80GGA_Sheet1.RowCount - 1)
                            {
                                spr80GGA_Sheet1.RowCount += 1;
                            }
                            spr80GGA_Sheet1.Cells[j, 0].Value = _with13.RelevantClauseUndrDedClaimed;
                            spr80GGA_Sheet1.Cells[j, 1].Text = _with13.NameOfDonee;
                            spr80GGA_Sheet1.Cells[j, 2].Text = _with13.AddressDetail.AddrDetail;
                            spr80GGA_Sheet1.Cells[j, 3].Text = _with13.AddressDetail.CityOrTownOrDistrict;
                            spr80GGA_Sheet1.Cells[j, 4].Text = TPITRMod1.DecodeState(_with13.AddressDetail.StateCode);
                            spr80GGA_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with13.AddressDetail.PinCode);
                            spr80GGA_Sheet1.Cells[j, 6].Text = _with13.DoneePAN;
                            spr80GGA_Sheet1.Cells[j, 7].Text = Conversions.ToString(_with13.DonationAmtCash);
                            // The cash donation date goes to column 11 whenever it is non-null.
                            // There is no IsDate test here, unlike most dates in this method, so
                            // the value must parse with Conversions.ToDate, which raises
                            // InvalidCastException on text it cannot read.
                            if (!Information.IsNothing(_with13.DonationAmtCashDate))
                            {
                                spr80GGA_Sheet1.Cells[j, 11].Text = Strings.Format(Conversions.ToDate(_with13.DonationAmtCashDate), "dd/MM/yyyy");
                            }
                            spr80GGA_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with13.DonationAmtOtherMode);
                            spr80GGA_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with13.DonationAmt);
                            spr80GGA_Sheet1.Cells[j, 10].Text = Conversions.ToString(_with13.EligibleDonationAmt);
                            j += 1;
                        }
                    }
                    // The 80GGA totals pass through Conversion.Val before ToString, so each box
                    // shows the parsed number rather than the stored text. For example, a stored
                    // 1500.50 displays as 1500.5.
                    txt80GGACash.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA));
                    txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
                    txt80GGADonation.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA));
                    txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA));
                }
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80D))
                {
                    // The self and family senior citizen flag maps "Y" to Yes, "N" to No and "S"
                    // to the not-claiming text. Any other value keeps the combo's current text.
                    // The parents flag below works the same way, with "P" as its not-claiming
                    // code.
                    string objval1 = _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag;
                    if (Operators.CompareString(objval1, "Y", false) == 0)
                    {
                        cboSeniorCitizenFlag.Text = "Yes";
                    }
                    else if (Operators.CompareString(objval1, "N", false) == 0)
                    {
                        cboSeniorCitizenFlag.Text = "No";
                    }
                    else if (Operators.CompareString(objval1, "S", false) == 0)
                    {
                        cboSeniorCitizenFlag.Text = "Not claiming for Self/ Family";
                    }
                    // The self and family amounts come in two groups: the non-senior figures
                    // (total, insurance premium, preventive check-up) and then the senior figures,
                    // which add medical expenditure. All are copied as stored.
                    txtSelfAndFamily.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                    txtHealthInsPremSlfFam.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                    txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                    txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                    txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                    txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                    txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
                    string objval2 = _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag;
                    if (Operators.CompareString(objval2, "Y", false) == 0)
                    {
                        cboParentsSeniorCitizenFlag.Text = "Yes";
                    }
                    else if (Operators.CompareString(objval2, "N", false) == 0)
                    {
                        cboParentsSeniorCitizenFlag.Text = "No";
                    }
                    else if (Operators.CompareString(objval2, "P", false) == 0)
                    {
                        cboParentsSeniorCitizenFlag.Text = "Not claiming for Parents";
                    }
                    // The parents amounts mirror the self and family layout: a non-senior group of
                    // three, then a senior group of four that includes medical expenditure.
                    txtParents.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                    txtHlthInsPremParents.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                    txtPrevHlthChckUpParents.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                    txtParentsSeniorCitizen.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                    txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                    txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                    txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                    // EligibleAmountOfDedn is the schedule's stored eligible 80D deduction. It is
                    // not recomputed from the boxes above.
                    txtEligibleAmountOfDedn.Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
                    j = 0;
                    // Four insurer grids follow, one per holder group: 1a self and family, 1b self
                    // and family senior, 2a parents and 2b parents senior. Each row holds the
                    // insurer name, policy number and premium amount. Each grid starts again at
                    // row 0.
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls))
                    {
                        foreach (var _with14 in _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                        {
                            if (j >= spr80DHealthIns1a_Sheet1.RowCount - 1)
                            {
                                spr80DHealthIns1a_Sheet1.RowCount += 1;
                            }
                            spr80DHealthIns1a_Sheet1.Cells[j, 0].Text = _with14.InsurerName;
                            spr80DHealthIns1a_Sheet1.Cells[j, 1].Text = _with14.PolicyNo;
                            spr80DHealthIns1a_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with14.HealthInsAmt);
                            j += 1;
                        }
                    }
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls))
                    {
                        foreach (var _with15 in _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                        {
                            if (j >= spr80DHealthIns1b_Sheet1.RowCount - 1)
                            {
                                spr80DHealthIns1b_Sheet1.RowCount += 1;
                            }
                            spr80DHealthIns1b_Sheet1.Cells[j, 0].Text = _with15.InsurerName;
                            spr80DHealthIns1b_Sheet1.Cells[j, 1].Text = _with15.PolicyNo;
                            spr80DHealthIns1b_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with15.HealthInsAmt);
                            j += 1;
                        }
                    }
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls))
                    {
                        foreach (var _with16 in _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                        {
                            if (j >= spr80DHealthIns2a_Sheet1.RowCount - 1)
                            {
                                spr80DHealthIns2a_Sheet1.RowCount += 1;
                            }
                            spr80DHealthIns2a_Sheet1.Cells[j, 0].Text = _with16.InsurerName;
                            spr80DHealthIns2a_Sheet1.Cells[j, 1].Text = _with16.PolicyNo;
                            spr80DHealthIns2a_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with16.HealthInsAmt);
                            j += 1;
                        }
                    }
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls))
                    {
                        foreach (var _with17 in _with1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                        {
                            if (j >= spr80DHealthIns2b_Sheet1.RowCount - 1)
                            {
                                spr80DHealthIns2b_Sheet1.RowCount += 1;
                            }
                            spr80DHealthIns2b_Sheet1.Cells[j, 0].Text = _with17.InsurerName;
                            spr80DHealthIns2b_Sheet1.Cells[j, 1].Text = _with17.PolicyNo;
                            spr80DHealthIns2b_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with17.HealthInsAmt);
                            j += 1;
                        }
                    }
                }
                j = 0;
                // Schedule80DD is a single object, so it fills row 0 only. With j at 0, the growth
                // test adds a row only when the sheet has at most one row, which leaves a spare
                // row below.
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80DD))
                {
                    if (j >= spr80DD_Sheet1.RowCount - 1)
                    {
                        spr80DD_Sheet1.RowCount += 1;
                    }
                    spr80DD_Sheet1.Cells[j, 0].Value = _with1.ITR.ITR1.Schedule80DD.NatureOfDisability;
                    // The deduction amount is written only when it parses above zero, so a zero
                    // amount leaves column 1 blank. The dependent type, PAN, Aadhaar, disability
                    // type, Form 10IA acknowledgement and UDID fill columns 2 to 7.
                    if (Conversion.Val(_with1.ITR.ITR1.Schedule80DD.DeductionAmount) > 0)
                    {
                        spr80DD_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80DD.DeductionAmount);
                    }
                    spr80DD_Sheet1.Cells[j, 2].Value = _with1.ITR.ITR1.Schedule80DD.DependentType;
                    spr80DD_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.Schedule80DD.DependentPan;
                    spr80DD_Sheet1.Cells[j, 4].Text = _with1.ITR.ITR1.Schedule80DD.DependentAadhaar;
                    spr80DD_Sheet1.Cells[j, 5].Value = _with1.ITR.ITR1.Schedule80DD.TypeOfDisability;
                    spr80DD_Sheet1.Cells[j, 6].Text = _with1.ITR.ITR1.Schedule80DD.Form10IAAckNum;
                    spr80DD_Sheet1.Cells[j, 7].Text = _with1.ITR.ITR1.Schedule80DD.UDIDNum;
                    j += 1;
                }
                j = 0;
                // Schedule80U also fills only row 0, with the same single-row guard and the same
                // rule that the amount is written only when above zero. It has no dependent
                // columns, so the disability type, Form 10IA acknowledgement and UDID go in
                // columns 2 to 4.
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80U))
                {
                    if (j >= spr80U_Sheet1.RowCount - 1)
                    {
                        spr80U_Sheet1.RowCount += 1;
                    }
                    spr80U_Sheet1.Cells[j, 0].Value = _with1.ITR.ITR1.Schedule80U.NatureOfDisability;
                    if (Conversion.Val(_with1.ITR.ITR1.Schedule80U.DeductionAmount) > 0)
                    {
                        spr80U_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with1.ITR.ITR1.Schedule80U.DeductionAmount);
                    }
                    spr80U_Sheet1.Cells[j, 2].Value = _with1.ITR.ITR1.Schedule80U.TypeOfDisability;
                    spr80U_Sheet1.Cells[j, 3].Text = _with1.ITR.ITR1.Schedule80U.Form10IAAckNum;
                    spr80U_Sheet1.Cells[j, 4].Text = _with1.ITR.ITR1.Schedule80U.UDIDNum;
                    j += 1;
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80GGC))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails))
                    {
                        // Each 80GGC contribution fills one row. The date goes in column 0 only
                        // when IsDate accepts it. The cash, other mode, total and eligible amounts
                        // go in columns 1 to 4, then the transaction reference and IFSC in columns
                        // 5 and 6.
                        foreach (var _with18 in _with1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails)
                        {
                            if (j >= spr80GGC_Sheet1.RowCount - 1)
                            {
                                spr80GGC_Sheet1.RowCount += 1;
                            }
                            if (Information.IsDate(_with18.DonationDate))
                            {
                                spr80GGC_Sheet1.Cells[j, 0].Text = Strings.Format(Conversions.ToDate(_with18.DonationDate), "dd/MM/yyyy");
                            }
                            spr80GGC_Sheet1.Cells[j, 1].Text = Conversions.ToString(_with18.DonationAmtCash);
                            spr80GGC_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with18.DonationAmtOtherMode);
                            spr80GGC_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with18.DonationAmt);
                            spr80GGC_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with18.EligibleDonationAmt);
                            spr80GGC_Sheet1.Cells[j, 5].Text = _with18.TransactionRefNum;
                            spr80GGC_Sheet1.Cells[j, 6].Text = _with18.IFSCCode;
                            j += 1;
                        }
                    }
                }
                // spr80GGC_Change runs even when the file has no 80GGC schedule, so its handler
                // sees whatever the grid held before the import.
                spr80GGC_Change(null, null);
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80E))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80E.Schedule80EDtls))
                    {
                        foreach (var _with19 in _with1.ITR.ITR1.Schedule80E.Schedule80EDtls)
                        {
                            if (j >= sprInt80E_Sheet1.RowCount - 1)
                            {
                                sprInt80E_Sheet1.RowCount += 1;
                            }
                            // A loan row with an empty lender type is not written, but j still
                            // moves past it, leaving a blank row at that position. CompareString
                            // treats null as an empty string, so a null lender type is skipped the
                            // same way. The 80EE, 80EEA, 80EEB and 24B grids below follow the same
                            // rule.
                            if (Operators.CompareString(_with19.LoanTknFrom, "", false) != 0)
                            {
                                sprInt80E_Sheet1.Cells[j, 0].Value = _with19.LoanTknFrom;
                                // The loan columns are: 0 lender type as a value, 1 institution
                                // name, 2 loan account number, 3 loan date when it parses, 4 total
                                // loan, 5 outstanding amount and 6 the section's interest.
                                sprInt80E_Sheet1.Cells[j, 1].Text = _with19.BankOrInstnName;
                                sprInt80E_Sheet1.Cells[j, 2].Text = _with19.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(_with19.DateofLoan))
                                {
                                    sprInt80E_Sheet1.Cells[j, 3].Text = Strings.Format(Conversions.ToDate(_with19.DateofLoan), "dd/MM/yyyy");
                                }
                                sprInt80E_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with19.TotalLoanAmt);
                                sprInt80E_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with19.LoanOutstndngAmt);
                                sprInt80E_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with19.Interest80E);
                            }
                            j += 1;
                        }
                        // The 80E handler is called only when the details list exists. Unlike the
                        // 80GGC call above, a schedule without details does not run it.
                        sprInt80E_Change(null, null);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EE))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EE.Schedule80EEDtls))
                    {
                        foreach (var _with20 in _with1.ITR.ITR1.Schedule80EE.Schedule80EEDtls)
                        {
                            if (j >= sprInt80EE_Sheet1.RowCount - 1)
                            {
                                sprInt80EE_Sheet1.RowCount += 1;
                            }
                            if (Operators.CompareString(_with20.LoanTknFrom, "", false) != 0)
                            {
                                sprInt80EE_Sheet1.Cells[j, 0].Value = _with20.LoanTknFrom;
                                sprInt80EE_Sheet1.Cells[j, 1].Text = _with20.BankOrInstnName;
                                sprInt80EE_Sheet1.Cells[j, 2].Text = _with20.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(_with20.DateofLoan))
                                {
                                    sprInt80EE_Sheet1.Cells[j, 3].Text = Strings.Format(Conversions.ToDate(_with20.DateofLoan), "dd/MM/yyyy");
                                }
                                sprInt80EE_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with20.TotalLoanAmt);
                                sprInt80EE_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with20.LoanOutstndngAmt);
                                sprInt80EE_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with20.Interest80EE);
                            }
                            j += 1;
                        }
                        sprInt80EE_Change(null, null);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EEA))
                {
                    // The stamp duty value is written whenever Schedule80EEA exists, before and
                    // apart from its loan list. It passes through Conversion.Val, so it shows as a
                    // parsed number.
                    txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.Schedule80EEA.PropStmpDtyVal));
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls))
                    {
                        foreach (var _with21 in _with1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls)
                        {
                            if (j >= sprInt80EEA_Sheet1.RowCount - 1)
                            {
                                sprInt80EEA_Sheet1.RowCount += 1;
                            }
                            if (Operators.CompareString(_with21.LoanTknFrom, "", false) != 0)
                            {
                                sprInt80EEA_Sheet1.Cells[j, 0].Value = _with21.LoanTknFrom;
                                sprInt80EEA_Sheet1.Cells[j, 1].Text = _with21.BankOrInstnName;
                                sprInt80EEA_Sheet1.Cells[j, 2].Text = _with21.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(_with21.DateofLoan))
                                {
                                    sprInt80EEA_Sheet1.Cells[j, 3].Text = Strings.Format(Conversions.ToDate(_with21.DateofLoan), "dd/MM/yyyy");
                                }
                                sprInt80EEA_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with21.TotalLoanAmt);
                                sprInt80EEA_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with21.LoanOutstndngAmt);
                                sprInt80EEA_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with21.Interest80EEA);
                            }
                            j += 1;
                        }
                        sprInt80EEA_Change(null, null);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EEB))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls))
                    {
                        foreach (var _with22 in _with1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls)
                        {
                            if (j >= sprInt80EEB_Sheet1.RowCount - 1)
                            {
                                sprInt80EEB_Sheet1.RowCount += 1;
                            }
                            if (Operators.CompareString(_with22.LoanTknFrom, "", false) != 0)
                            {
                                sprInt80EEB_Sheet1.Cells[j, 0].Value = _with22.LoanTknFrom;
                                sprInt80EEB_Sheet1.Cells[j, 1].Text = _with22.BankOrInstnName;
                                sprInt80EEB_Sheet1.Cells[j, 2].Text = _with22.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(_with22.DateofLoan))
                                {
                                    sprInt80EEB_Sheet1.Cells[j, 3].Text = Strings.Format(Conversions.ToDate(_with22.DateofLoan), "dd/MM/yyyy");
                                }
                                sprInt80EEB_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with22.TotalLoanAmt);
                                sprInt80EEB_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with22.LoanOutstndngAmt);
                                sprInt80EEB_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with22.Interest80EEB);
                                // 80EEB rows also carry the vehicle registration number in column
                                // 7. It is written only for rows whose lender type is not empty,
                                // like the other loan columns.
                                sprInt80EEB_Sheet1.Cells[j, 7].Text = _with22.VehicleRegNo;
                            }
                            j += 1;
                        }
                        sprInt80EEB_Change(null, null);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80C))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.Schedule80C.Schedule80CDtls))
                    {
                        foreach (var _with23 in _with1.ITR.ITR1.Schedule80C.Schedule80CDtls)
                        {
                            if (j >= spr80CDetails_Sheet1.RowCount - 1)
                            {
                                spr80CDetails_Sheet1.RowCount += 1;
                            }
                            // Each 80C detail row holds the amount in column 0 and the
                            // identification number in column 1. spr80CDetails_Change then runs
                            // once, after all the rows are written.
                            spr80CDetails_Sheet1.Cells[j, 0].Text = Conversions.ToString(_with23.Amount);
                            spr80CDetails_Sheet1.Cells[j, 1].Text = _with23.IdentificationNo;
                            j += 1;
                        }
                        spr80CDetails_Change(null, null);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleUs24B))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls))
                    {
                        foreach (var _with24 in _with1.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls)
                        {
                            if (j >= sprHPInterest_Sheet1.RowCount - 1)
                            {
                                sprHPInterest_Sheet1.RowCount += 1;
                            }
                            if (Operators.CompareString(_with24.LoanTknFrom, "", false) != 0)
                            {
                                // Section 24B loan interest fills sprHPInterest with the same
                                // seven-column loan layout, the interest coming from
                                // InterestUs24B.
                                sprHPInterest_Sheet1.Cells[j, 0].Value = _with24.LoanTknFrom;
                                sprHPInterest_Sheet1.Cells[j, 1].Text = _with24.BankOrInstnName;
                                sprHPInterest_Sheet1.Cells[j, 2].Text = _with24.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(_with24.DateofLoan))
                                {
                                    sprHPInterest_Sheet1.Cells[j, 3].Text = Strings.Format(Conversions.ToDate(_with24.DateofLoan), "dd/MM/yyyy");
                                }
                                sprHPInterest_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with24.TotalLoanAmt);
                                sprHPInterest_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with24.LoanOutstndngAmt);
                                sprHPInterest_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with24.InterestUs24B);
                            }
                            j += 1;
                        }
                        sprHPInterest_Change(null, null);
                    }
                }
                if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleEA10_13A))
                {
                    // The HRA grid has fixed rows 0 to 8 and uses only column 1. The place of work
                    // goes in as a value, and the eight figures below it as text, in the order
                    // stored in ScheduleEA10_13A.
                    sprHRACalculation_Sheet1.Cells[0, 1].Value = _with1.ITR.ITR1.ScheduleEA10_13A.Placeofwork;
                    sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv);
                    sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid);
                    sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171);
                    sprHRACalculation_Sheet1.Cells[4, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.BasicSalary);
                    sprHRACalculation_Sheet1.Cells[5, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc);
                    sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per);
                    sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per);
                    sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A);
                }
                if (!Information.IsNothing(_with1.ITR.ITR1.LTCG112A))
                {
                    // The section 112A sale consideration, cost of acquisition and long-term gain
                    // go through Conversion.Val, so each shows as a parsed number.
                    txtCGSale.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.LTCG112A.TotSaleCnsdrn));
                    txtCGCost.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.LTCG112A.TotCstAcqisn));
                    txtLTCG112A.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.LTCG112A.LongCap112A));
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.TDSonSalaries))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.TDSonSalaries.TDSonSalary))
                    {
                        foreach (var _with25 in _with1.ITR.ITR1.TDSonSalaries.TDSonSalary)
                        {
                            if (_with1.ITR.ITR1.TDSonSalaries.TDSonSalary.Count >= sprTDS16AB_Sheet1.RowCount - 1)
                            {
                                sprTDS16AB_Sheet1.RowCount += 1;
                            }
                            // Each salary TDS row holds the employer's TAN and name, the income
                            // chargeable under salaries and the TDS on it. The schedule total is
                            // then copied from the file, not summed from these rows.
                            sprTDS16AB_Sheet1.Cells[j, 0].Text = _with25.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTDS16AB_Sheet1.Cells[j, 1].Text = _with25.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTDS16AB_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with25.IncChrgSal);
                            sprTDS16AB_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with25.TotalTDSSal);
                            j += 1;
                        }
                    }
                    txtTotTaxDeductedFrmSal.Text = Conversions.ToString(_with1.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries);
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.TDSonOthThanSals))
                {
                    // The whole block for TDS other than salary is skipped unless the file's total
                    // parses above zero. A zero total leaves this grid and both boxes as they
                    // were, even if entries exist.
                    if (Conversion.Val(_with1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals) > 0)
                    {
                        int totTds16a = 0;
                        foreach (var _with26 in _with1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal)
                        {
                            if (_with1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Count >= sprTDS16A_Sheet1.RowCount - 1)
                            {
                                sprTDS16A_Sheet1.RowCount += 1;
                            }
                            sprTDS16A_Sheet1.Cells[j, 0].Text = _with26.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTDS16A_Sheet1.Cells[j, 1].Text = _with26.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTDS16A_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with26.AmtForTaxDeduct);
                            sprTDS16A_Sheet1.Cells[j, 3].Value = _with26.DeductedYr;
                            sprTDS16A_Sheet1.Cells[j, 4].Value = _with26.TotTDSOnAmtPaid;
                            sprTDS16A_Sheet1.Cells[j, 5].Value = _with26.ClaimOutOfTotTDSOnAmtPaid;
                            sprTDS16A_Sheet1.Cells[j, 6].Value = _with26.TDSSection;
                            // totTds16a adds up column 4, TotTDSOnAmtPaid, as read back from the
                            // cells, rounding to a whole number after each addition. Entries of
                            // 1200.4 and 300.6 give 1200, then 1500.6 rounded to 1501. That sum
                            // goes to txtTotTaxDctdOthThanSal, while txtTotAmtClaimed takes the
                            // file's TotalTDSonOthThanSals.
                            totTds16a = (int)System.Math.Round(totTds16a + Conversion.Val(sprTDS16A_Sheet1.Cells[j, 4].Value));
                            j += 1;
                        }
                        txtTotAmtClaimed.Text = Conversions.ToString(_with1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals);
                        txtTotTaxDctdOthThanSal.Text = Conversions.ToString(totTds16a);
                    }
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleTDS3Dtls))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details))
                    {
                        foreach (var _with27 in _with1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details)
                        {
                            if (_with1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Count >= sprTDS26QC_Sheet1.RowCount - 1)
                            {
                                sprTDS26QC_Sheet1.RowCount += 1;
                            }
                            // Each section 26QC row holds the tenant's PAN, Aadhaar and name, the
                            // gross receipt, deducted year, TDS deducted, TDS claimed and the TDS
                            // section as a value. The stored total follows the loop.
                            sprTDS26QC_Sheet1.Cells[j, 0].Text = _with27.PANofTenant;
                            sprTDS26QC_Sheet1.Cells[j, 1].Text = _with27.AadhaarofTenant;
                            sprTDS26QC_Sheet1.Cells[j, 2].Text = _with27.NameOfTenant;
                            sprTDS26QC_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with27.GrsRcptToTaxDeduct);
                            sprTDS26QC_Sheet1.Cells[j, 4].Text = _with27.DeductedYr;
                            sprTDS26QC_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with27.TDSDeducted);
                            sprTDS26QC_Sheet1.Cells[j, 6].Text = Conversions.ToString(_with27.TDSClaimed);
                            sprTDS26QC_Sheet1.Cells[j, 7].Value = _with27.TDSSection;
                            j += 1;
                        }
                    }
                    txtTDS26QC.Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details);
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleTCS))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.ScheduleTCS.TCS))
                    {
                        foreach (var _with28 in _with1.ITR.ITR1.ScheduleTCS.TCS)
                        {
                            if (_with1.ITR.ITR1.ScheduleTCS.TCS.Count >= sprTCS_Sheet1.RowCount - 1)
                            {
                                sprTCS_Sheet1.RowCount += 1;
                            }
                            // Each TCS row holds the collector's TAN and name, the amount
                            // collected, the collected year, the total TCS and the part claimed
                            // this year. TotalSchTCS is copied as stored.
                            sprTCS_Sheet1.Cells[j, 0].Text = _with28.EmployerOrDeductorOrCollectDetl.TAN;
                            sprTCS_Sheet1.Cells[j, 1].Text = _with28.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            sprTCS_Sheet1.Cells[j, 2].Text = Conversions.ToString(_with28.AmtTaxCollected);
                            sprTCS_Sheet1.Cells[j, 3].Text = _with28.CollectedYr;
                            sprTCS_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with28.TotalTCS);
                            sprTCS_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with28.AmtTCSClaimedThisYear);
                            j += 1;
                        }
                    }
                    txtTotalTCS.Text = Conversions.ToString(_with1.ITR.ITR1.ScheduleTCS.TotalSchTCS);
                }
                j = 0;
                if (!Information.IsNothing(_with1.ITR.ITR1.TaxPayments))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.TaxPayments.TaxPayment))
                    {
                        foreach (var _with29 in _with1.ITR.ITR1.TaxPayments.TaxPayment)
                        {
                            if (_with1.ITR.ITR1.TaxPayments.TaxPayment.Count >= sprTxPayment_Sheet1.RowCount - 1)
                            {
                                sprTxPayment_Sheet1.RowCount += 1;
                            }
                            // The payment type is written only when present. A null type leaves
                            // column 0 as it was, while the BSR code, date, challan number and
                            // amount fill columns 1 to 4.
                            if (_with29.PaymentType != null)
                            {
                                sprTxPayment_Sheet1.Cells[j, 0].Text = _with29.PaymentType;
                            }
                            sprTxPayment_Sheet1.Cells[j, 1].Text = _with29.BSRCode;
                            if (Information.IsDate(_with29.DateDep))
                            {
                                sprTxPayment_Sheet1.Cells[j, 2].Text = Strings.Format(Conversions.ToDate(_with29.DateDep), "dd/MM/yyyy");
                            }
                            sprTxPayment_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with29.SrlNoOfChaln);
                            sprTxPayment_Sheet1.Cells[j, 4].Text = Conversions.ToString(_with29.Amt);
                            j += 1;
                        }
                    }
                    txtTotAdvTxAmt.Text = Conversions.ToString(_with1.ITR.ITR1.TaxPayments.TotalTaxPayments);
                }
                // END OF PART-D
                //PART-E
                txtFullName.Text = _with1.ITR.ITR1.Verification.Declaration.AssesseeVerName;
                // Part E takes the verifier's name, father's name, PAN and place straight from the
                // Verification node.
                txtFatherName.Text = _with1.ITR.ITR1.Verification.Declaration.FatherName;
                txtVerificationPAN.Text = _with1.ITR.ITR1.Verification.Declaration.AssesseeVerPAN;
                txtFormPlace.Text = _with1.ITR.ITR1.Verification.Place;
                // Capacity "S" selects combo item 0 and "R" selects item 1. Any other value leaves
                // the selection unchanged.
                string objval3 = _with1.ITR.ITR1.Verification.Capacity;
                if (Operators.CompareString(objval3, "S", false) == 0)
                {
                    cboCapacity.SelectedIndex = 0;
                }
                else if (Operators.CompareString(objval3, "R", false) == 0)
                {
                    cboCapacity.SelectedIndex = 1;
                }
                // The return preparer's identification number, name and reimbursement amount are
                // filled only when the file includes a TaxReturnPreparer node.
                if (!Information.IsNothing(_with1.ITR.ITR1.TaxReturnPreparer))
                {
                    txtTRPIDNo.Text = _with1.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP;
                    txtNameOfTRP.Text = _with1.ITR.ITR1.TaxReturnPreparer.NameOfTRP;
                    txtTRPAmount.Text = Conversions.ToString(_with1.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov);
                }
                // This block fills part A of the updated return. Its PAN, name and Aadhaar boxes
                // can stay empty here; if they do, the end of the method fills them from the part
                // one boxes.
                if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A))
                {
                    mskITRUpan.Text = _with1.ITR.ITR1.PartA_139_8A.PAN;
                    txtITRUAssesseeName.Text = Strings.Trim(_with1.ITR.ITR1.PartA_139_8A.Name);
                    txtITRUAdhaarNo.Text = _with1.ITR.ITR1.PartA_139_8A.AadhaarCardNo;
                    txtITRUAdhaarId.Text = _with1.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId;
                    // Both Yes/No flags in this block, PreviouslyFiledForThisAY and
                    // LaidOutIn_139_8A, default to No for anything other than an exact "Y".
                    if (Operators.CompareString(_with1.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                    {
                        cboITRUAssyr.Text = "Yes";
                    }
                    else
                    {
                        cboITRUAssyr.Text = "No";
                    }
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                    {
                        cboITRUField139.SelectedIndex = (int)System.Math.Round(Conversions.ToDouble(_with1.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1);
                    }
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.Applicable_139_8A))
                    {
                        cboITRUITRType.Text = _with1.ITR.ITR1.PartA_139_8A.Applicable_139_8A.ITRForm;
                        txtITRUAck.Text = _with1.ITR.ITR1.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                        // The original filing date of the earlier return is formatted whenever it
                        // is non-null, with no IsDate test, so it must parse with
                        // Conversions.ToDate.
                        if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
                        {
                            mskITRUDate.Text = Strings.Format(Conversions.ToDate(_with1.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                        }
                    }
                    if (Operators.CompareString(_with1.ITR.ITR1.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
                    {
                        cboITRUfill139.Text = "Yes";
                    }
                    else
                    {
                        cboITRUfill139.Text = "No";
                    }
                    // The form type for the updated income is put straight into the combo's Text.
                    cboITRUpdatingInc.Text = _with1.ITR.ITR1.PartA_139_8A.ITRFormUpdatingInc;
                    j = 0;
                    // Both UpdatingInc and its reason list are checked before looping. Each reason
                    // code goes into column 0 of its own row as a cell value.
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.UpdatingInc) && !Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
                    {
                        foreach (var _with30 in _with1.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                        {
                            if (j >= sprITRUReasons_Sheet1.RowCount - 1)
                            {
                                sprITRUReasons_Sheet1.RowCount += 1;
                            }
                            sprITRUReasons_Sheet1.Cells[j, 0].Value = _with30.ReasonsForUpdatingIncome;
                            j += 1;
                        }
                    }
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod))
                    {
                        if (Operators.CompareString(_with1.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                        {
                            // UpdatedReturnDuringPeriod uses the same 1-based to 0-based mapping
                            // as above, for example "2" selects index 1. An empty string is
                            // skipped, so no conversion is tried.
                            cboITRUTaxReturn.SelectedIndex = (int)System.Math.Round(Conversions.ToDouble(_with1.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod) - 1);
                        }
                    }
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL))
                    {
                        if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation))
                        {
                            if (Operators.CompareString(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                            {
                                cboITRUTaxcredit.Text = "Yes";
                            }
                            else
                            {
                                cboITRUTaxcredit.Text = "No";
                            }
                        }
                    }
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL))
                    {
                        // This block runs whenever RetrntoRedCarriedFL exists and sets
                        // cboITRUTaxcredit again from the same field, so its result is the one the
                        // combo keeps. Because CompareString treats null as empty, a missing
                        // UnabsorbedDepreciation ends as "No" here.
                        if (Operators.CompareString(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                        {
                            cboITRUTaxcredit.Text = "Yes";
                        }
                        else
                        {
                            cboITRUTaxcredit.Text = "No";
                        }
                        if (!Information.IsNothing(_with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear))
                        {
                            // Each year entry fills a row: the year in column 0, the effect flag
                            // in column 1 and the return type in column 2, all as cell values.
                            foreach (var _with31 in _with1.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                            {
                                if (j >= sprITRUReturn_Sheet1.RowCount - 1)
                                {
                                    sprITRUReturn_Sheet1.RowCount += 1;
                                }
                                sprITRUReturn_Sheet1.Cells[j, 0].Value = _with31.UnabsorbedDepreciationYear;
                                sprITRUReturn_Sheet1.Cells[j, 1].Value = _with31.ReturnFiledEffectFlg;
                                sprITRUReturn_Sheet1.Cells[j, 2].Value = _with31.ReturnType;
                                j += 1;
                            }
                        }
                    }
                }
                if (!Information.IsNothing(_with1.ITR.ITR1.PartB_ATI))
                {
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.HeadOfInc))
                    {
                        // The head-of-income figures for part B, and the totals after them, all go
                        // through Conversion.Val. A missing or empty value shows as 0 rather than
                        // blank.
                        txtITRUSal.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.Salaries));
                        txtITRUHP.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromHP));
                        txtITRUBP.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromBP));
                        txtITRUCG.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromCG));
                        txtITRUOS.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromOS));
                        txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.HeadOfInc.Total));
                    }
                    txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.LatestTotInc));
                    txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.UpdatedTotInc));
                    txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.AmtPayable));
                    txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.AmtRefundable));
                    txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.LastAmtPayable));
                    txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.Refund));
                    txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.TotRefund));
                    txtITRU234F.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.FeeIncUS234F));
                    txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.RegAssessementTAX));
                    txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.AggrLiabilityRefund));
                    txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.AggrLiabilityNoRefund));
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.AddtnlIncTax));
                    txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.NetPayable));
                    txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.TaxUS140B));
                    txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.TaxDue10_11));
                    j = 0;
                    // Each IT payment grid is filled only after the whole chain of nodes leading
                    // to its list is checked. Each row holds the BSR code, the deposit date when
                    // it parses, the challan serial number as a value and the amount.
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT1) && !Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1) && !Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments))
                    {
                        foreach (var _with32 in _with1.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments)
                        {
                            // These two grids grow by comparing j with NonEmptyRowCount rather
                            // than RowCount, so whether a row is added depends on how many rows
                            // already hold data, not on the sheet's size.
                            if (j >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                            {
                                sprITRUTxPayment_Sheet1.RowCount += 1;
                            }
                            sprITRUTxPayment_Sheet1.Cells[j, 0].Text = _with32.BSRCode;
                            if (Information.IsDate(_with32.DateDep))
                            {
                                sprITRUTxPayment_Sheet1.Cells[j, 1].Text = Strings.Format(Conversions.ToDate(_with32.DateDep), "dd/MM/yyyy");
                            }
                            sprITRUTxPayment_Sheet1.Cells[j, 2].Value = _with32.SrlNoOfChaln;
                            sprITRUTxPayment_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with32.Amt);
                            j += 1;
                        }
                    }
                    // The change handler runs whenever PartB_ATI exists, even with no payments in
                    // the file, so it works on whatever the grid holds.
                    sprITRUTxPayment_Change(null, null);
                    j = 0;
                    if (!Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT2) && !Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2) && !Information.IsNothing(_with1.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments))
                    {
                        foreach (var _with33 in _with1.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments)
                        {
                            if (j >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                            {
                                sprITRUTxPayment2_Sheet1.RowCount += 1;
                            }
                            sprITRUTxPayment2_Sheet1.Cells[j, 0].Text = _with33.BSRCode;
                            if (Information.IsDate(_with33.DateDep))
                            {
                                sprITRUTxPayment2_Sheet1.Cells[j, 1].Text = Strings.Format(Conversions.ToDate(_with33.DateDep), "dd/MM/yyyy");
                            }
                            sprITRUTxPayment2_Sheet1.Cells[j, 2].Value = _with33.SrlNoOfChaln;
                            sprITRUTxPayment2_Sheet1.Cells[j, 3].Text = Conversions.ToString(_with33.Amt);
                            j += 1;
                        }
                    }
                    sprITRUTxPayment2_Change(null, null);
                    // The section 89 relief for the updated return is the last part B figure
                    // filled, after both payment grids.
                    txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(_with1.ITR.ITR1.PartB_ATI.ReleifUS89));
                }
                // The back-fills below run after all the parts are loaded. They fill empty
                // updated-return boxes from the part one boxes, so part one has to be written
                // before this point.
                if (Operators.CompareString(mskITRUpan.Text, "", false) == 0)
                {
                    mskITRUpan.Text = txtPAN.Text;
                }
                if (Operators.CompareString(txtITRUAssesseeName.Text, "", false) == 0)
                {
                    // The name is built from the three part one name boxes, each trimmed and
                    // joined with one space. An empty middle name leaves two spaces between first
                    // and last name, for example "A", "", "B" gives "A  B", because the outer Trim
                    // strips only the ends.
                    txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));
                }
                if (Operators.CompareString(txtITRUAdhaarNo.Text, "", false) == 0)
                {
                    txtITRUAdhaarNo.Text = txtAadharNo.Text;
                }
                // The return-type handler is attached again only now, after every control has been
                // filled, so changes made by this import never run it.
                cboReturnType.SelectedIndexChanged += new System.EventHandler(cboReturnType_SelectedIndexChanged);
            }
        }
    }
}
