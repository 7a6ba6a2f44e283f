/*
 * Builds an ITR-4 return as a tree of MainJson objects from the form's text boxes, combo boxes and
 * spreadsheet sheets, then serializes it with Newtonsoft.Json to the file path passed to
 * GenerateJson. The two JsonAmount overloads turn every typed or cell amount into a whole number.
 * GenerateJson fills the sections in a fixed sequence: creation info, personal details, filing
 * status, income and deductions, tax, payments, schedules, verification, business figures and tax
 * credits. Most optional sections are created only when a gate value, such as a non-zero total or
 * a non-empty sheet, shows they hold data. The form flags blnSaveReturn and blnNewTaxRegime change
 * what is written and what follows the write.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MainJson = BriteRex.API21.ITR4_26MainJson;

namespace ElveTra {
    public partial class frmITR4_26 : System.Windows.Forms.Form {
        /// <summary>
        /// Converts typed text into a whole amount. Conversion.Val reads only the leading number
        /// and skips embedded spaces, Math.Round rounds halves to the even neighbour, and the
        /// checked cast throws OverflowException beyond the long range. For example "1250.6" gives
        /// 1251, "2.5" gives 2, "3.5" gives 4, "12,500" gives 12 because Val stops at the comma,
        /// and an empty string gives 0.
        /// </summary>
        private static long JsonAmount(string text) {
            return checked((long)Math.Round(Conversion.Val(text)));
        }

        /// <summary>
        /// Converts a spreadsheet cell value, which arrives as object, in the same way as the text
        /// overload. The same rounding applies, so a cell holding 4.5 gives 4 and one holding 7.51
        /// gives 8. Callers pass either Cells[...].Value or Cells[...].Text, and the overload
        /// chosen follows that argument's static type.
        /// </summary>
        private static long JsonAmount(object value) {
            return checked((long)Math.Round(Conversion.Val(value)));
        }

        /// <summary>
        /// Fills a new MainJson root from the form's current state, writes it as JSON to streRF,
        /// and returns the string "True" when blnSaveReturn is set, or null otherwise. Nothing is
        /// checked for consistency here. Totals such as GrossTotIncome, TotalIncome or the schedule
        /// totals are copied from their own text boxes rather than summed from the detail rows
        /// written next to them, so the controls must already hold computed figures before this
        /// runs.
        /// </summary>
        private string GenerateJson(string streRF) {
            // Stays null on the path where blnSaveReturn is false, so callers can only tell the
            // two outcomes apart by comparing against "True".
            string result = null;
            // The path is stored in the form's filePath field first, so filePath names this target
            // even if a later step throws before the file is written.
            filePath = streRF;
            // The root, ITR and ITR4 nodes are created by hand. Every later section is attached to
            // itr4, and a section that is never assigned stays null in the tree that gets
            // serialized.
            var root = new MainJson();
            root.ITR = new MainJson.ITRJson();
            root.ITR.ITR4 = new MainJson.ITRJson.ITR4Json();
            var itr4 = root.ITR.ITR4;

            itr4.CreationInfo = new MainJson.ITRJson.CreationinfoJson();
            // Records the version string of the running application, not a value typed on the
            // form.
            itr4.CreationInfo.SWVersionNo = System.Windows.Forms.Application.ProductVersion.ToString();
            // Both the software creator and the JSON creator fields take the same identifier from
            // TPITRMod1.strSWID.
            itr4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            itr4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            // Uses the local clock at the moment of generation, formatted as year-month-day, for
            // example 2025-07-31.
            itr4.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
            // IntermediaryCity is set only when the trimmed text is non-empty. Otherwise it stays
            // unset rather than becoming an empty string.
            if (!string.IsNullOrEmpty(Strings.Trim(txtIntermediaryCity.Text))) {
                itr4.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }
            // Digest receives a fixed "-". No hash of the content is computed anywhere in this
            // method.
            itr4.CreationInfo.Digest = "-";

            itr4.Form_ITR4 = new MainJson.ITRJson.Form_ITR4JSON();
            itr4.Form_ITR4.FormName = "ITR-4";
            itr4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
            // Mid with start 1 and length 4 keeps the first four characters of strAY. For example
            // "2026-27" becomes "2026", and a shorter string is returned whole.
            itr4.Form_ITR4.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

            // Personal information
            itr4.PersonalInfo = new MainJson.ITRJson.PersonalInfoJson();
            var personal = itr4.PersonalInfo;
            personal.AssesseeName = new MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON();
            // The name parts are trimmed but always assigned, so a blank middle name is written as
            // an empty string rather than left unset.
            personal.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            personal.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            personal.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            personal.PAN = Strings.Trim(txtPAN.Text);
            personal.Address = new MainJson.ITRJson.PersonalInfoJson.AddressJSON();
            var address = personal.Address;
            address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            address.ResidenceName = Strings.Trim(txtAddress2.Text);
            address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            // The state and country combo texts are turned into codes by TPITRMod1 helpers. The
            // same helpers are reused for the alternate address, house property and donee
            // addresses below.
            address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // The PIN is numeric. Val skips spaces, so "400 001" becomes 400001, and a blank box
            // gives 0.
            address.PinCode = JsonAmount(txtPIN.Text);
            // A zip code is written only when the country is not INDIA, compared after UCase so
            // "india" also matches. A blank zip then becomes the fixed placeholder "XXXXXX", and
            // typed text is used untrimmed. For India, ZipCode is left unset. The
            // non-short-circuit & evaluates both sides, which is harmless here.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & string.IsNullOrEmpty(txtZipCode.Text)) {
                address.ZipCode = "XXXXXX";
            } else if (Strings.UCase(cboCountry.Text) != "INDIA" & !string.IsNullOrEmpty(txtZipCode.Text)) {
                address.ZipCode = txtZipCode.Text;
            }
            // The landline block exists only when the trimmed phone text is non-empty. PhoneNo
            // goes through Val and back to a string, so leading zeros are lost and parsing stops
            // at a dash. For example "0221234" becomes "221234" and "22-1234" becomes "22".
            if (!string.IsNullOrEmpty(txtPhoneNo.Text.Trim())) {
                address.Phone = new MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson();
                address.Phone.STDcode = JsonAmount(txtSTDCode.Text);
                address.Phone.PhoneNo = Conversions.ToString(Conversion.Val(Strings.Trim(txtPhoneNo.Text)));
            }
            // The primary mobile country code and number are always written. A blank box yields 0.
            address.CountryCodeMobile = JsonAmount(txtMobCon.Text);
            address.MobileNo = JsonAmount(txtMobileNo1.Text);
            address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
            // Only the exact text "Yes" gives "Y". Any other text, including blank, gives "N".
            personal.SecondaryAdd = cboSecAdd.Text == "Yes" ? "Y" : "N";
            // AlternateAddress is always created. Its contents come either from the primary
            // address controls or from the second set of address controls.
            personal.AlternateAddress = new MainJson.ITRJson.PersonalInfoJson.AlternateAddressJSON();
            var alternate = personal.AlternateAddress;
            if (cboSecAdd.Text == "Yes") {
                alternate.ResidenceNo = Strings.Trim(txtAddress1.Text);
                alternate.ResidenceName = Strings.Trim(txtAddress2.Text);
                alternate.RoadOrStreet = Strings.Trim(txtAddress3.Text);
                alternate.LocalityOrArea = Strings.Trim(txtAddress4.Text);
                alternate.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
                alternate.StateCode = TPITRMod1.EncodeState(cboState.Text);
                alternate.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
                alternate.PinCode = JsonAmount(txtPIN.Text);
                // Unlike the primary zip, the alternate ZipCode always goes through Val and back
                // to a string. A blank box becomes "0", and "560-001" becomes "560".
                alternate.ZipCode = Conversions.ToString(Conversion.Val(txtZipCode.Text));
            } else {
                alternate.ResidenceNo = Strings.Trim(txtSecAddress1.Text);
                alternate.ResidenceName = Strings.Trim(txtSecAddress2.Text);
                alternate.RoadOrStreet = Strings.Trim(txtSecAddress3.Text);
                alternate.LocalityOrArea = Strings.Trim(txtSecAddress4.Text);
                alternate.CityOrTownOrDistrict = Strings.Trim(txtCity1.Text);
                alternate.StateCode = TPITRMod1.EncodeState(cboState1.Text);
                alternate.CountryCode = TPITRMod1.GetCountryCode(cboCountry1.Text);
                alternate.PinCode = JsonAmount(txtPIN1.Text);
                // Same conversion as above, applied to the second set of controls, so a blank box
                // here also becomes "0".
                alternate.ZipCode = Conversions.ToString(Conversion.Val(txtZipCode1.Text));
            }
            // The secondary mobile is written only when the untrimmed text is non-empty. A lone
            // space therefore passes the test and yields a number of 0.
            if (!string.IsNullOrEmpty(txtMobileNo2.Text)) {
                address.CountryCodeMobileNoSec = JsonAmount(txtMobCon1.Text);
                address.MobileNoSec = JsonAmount(Strings.Trim(txtMobileNo2.Text));
            }
            // The secondary email is always assigned, so a blank box is written as an empty
            // string.
            address.EmailAddressSec = Strings.Trim(txtEmailAddressSec.Text);
            // DOB is written only when IsDate accepts the masked text. ToDate parses with the same
            // culture rules, and the date is re-emitted as yyyy-MM-dd. An incomplete mask leaves
            // DOB unset.
            if (Information.IsDate(mskDOB.Text)) {
                personal.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }
            // For text containing a colon, the part after the first colon is taken and trimmed.
            // For example "A : B" becomes "B", and "A:B:C" becomes "B". A blank combo gives "NA".
            // Non-blank text without a colon leaves EmployerCategory unset.
            if (cboEmployerCategory.Text.Contains(":")) {
                personal.EmployerCategory = Strings.Trim(cboEmployerCategory.Text.Split(new char[] { ':' })[1]);
            } else if (string.IsNullOrEmpty(cboEmployerCategory.Text)) {
                personal.EmployerCategory = "NA";
            }
            // Only the exact texts "HUF" and "Firm" map to H and F. Everything else, including
            // blank, is treated as an individual, "I".
            if (cboStatus.Text == "HUF") {
                personal.Status = "H";
            } else if (cboStatus.Text == "Firm") {
                personal.Status = "F";
            } else {
                personal.Status = "I";
            }
            // Aadhaar is written only when the box is non-empty, after TPITRMod1.TrimSpaces.
            if (!string.IsNullOrEmpty(txtAadharNo.Text)) {
                personal.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
            }

            // Filing status
            itr4.FilingStatus = new MainJson.ITRJson.FilingstatusJson();
            var filing = itr4.FilingStatus;
            // A blank return-code combo defaults to section 11. Otherwise the text before the
            // first dash is parsed as a long. For example "12-Revised" gives 12, and text without
            // a dash is parsed whole.
            if (string.IsNullOrEmpty(cboReturnCode.Text)) {
                filing.ReturnFileSec = Conversions.ToLong("11");
            } else {
                filing.ReturnFileSec = Conversions.ToLong(cboReturnCode.Text == null ? "11" : Strings.Split(cboReturnCode.Text, "-", -1, CompareMethod.Binary)[0]);
            }
            // The Form 10-IEA answers branch on the selected index 0, 1 or 2. With nothing
            // selected, the index is -1 and none of these flags are written.
            if (cboOutNewTax.SelectedIndex == 0) {
                filing.Form10IEAEarlierAYOldRegime = "Y";
                // Under index 0, the earlier-year assessment year and acknowledgement are added
                // only when the combo text contains "Yes". The acknowledgement is added only when
                // Val of its text is above zero, and the trimmed text itself is then parsed.
                if (cboOutNewTax.Text.Contains("Yes")) {
                    if (!string.IsNullOrEmpty(cboAY1.Text)) {
                        filing.Form10IEAAssYear = cboAY1.Text;
                    }
                    if (Conversion.Val(txtForm10IEAAckNo.Text) > 0d) {
                        filing.Form10IEAEarlierAYAckOldRegime = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo.Text));
                    }
                }
                // The earlier-year new-regime flag is "Y" only for exact "Yes". Its year and
                // acknowledgement follow the same non-blank and above-zero tests as the old-regime
                // pair.
                filing.F10IEAEarlierAYNewRegime = cbo1.Text == "Yes" ? "Y" : "N";
                if (cbo1.Text == "Yes") {
                    if (!string.IsNullOrEmpty(cboAY2.Text)) {
                        filing.AssYrF10IEANewTaxReg = cboAY2.Text;
                    }
                    if (Conversion.Val(txtForm10IEAAckNo1.Text) > 0d) {
                        filing.Form10IEAEarlierAYAckNewRegime = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo1.Text));
                    }
                }
                // The current-year new-regime question is written only when cbo1 is exactly "No".
                // Blank or other text in cbo1 leaves F10IEACurrAYNewRegime and its date and
                // acknowledgement unset.
                if (cbo1.Text == "No") {
                    filing.F10IEACurrAYNewRegime = cbo2.Text == "Yes" ? "Y" : "N";
                    if (cbo2.Text == "Yes") {
                        // The filing date is written only when the masked text is a valid date,
                        // and the acknowledgement only when its value is above zero. Either can be
                        // present without the other.
                        if (Information.IsDate(mskForm10IEADate2.Text)) {
                            filing.F10IEADateCurrAYNewTax = Strings.Format(Conversions.ToDate(mskForm10IEADate2.Text), "yyyy-MM-dd");
                        }
                        if (Conversion.Val(txtForm10IEAAckNo2.Text) > 0d) {
                            filing.F10IEAAckNoCurrAYNewTax = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo2.Text));
                        }
                    }
                }
            } else if (cboOutNewTax.SelectedIndex == 1) {
                // Index 1 writes "N" for the earlier old-regime form and asks only about the
                // current year. The date and acknowledgement follow the same date and above-zero
                // tests.
                filing.Form10IEAEarlierAYOldRegime = "N";
                filing.F10IEACurrAYOldRegime = cbo3.Text == "Yes" ? "Y" : "N";
                if (cbo3.Text == "Yes") {
                    if (Information.IsDate(mskForm10IEADate3.Text)) {
                        filing.F10IEADateCurrAYOldTax = Strings.Format(Conversions.ToDate(mskForm10IEADate3.Text), "yyyy-MM-dd");
                    }
                    if (Conversion.Val(txtForm10IEAAckNo3.Text) > 0d) {
                        filing.F10IEAAckNoCurrAYOldTax = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo3.Text));
                    }
                }
            } else if (cboOutNewTax.SelectedIndex == 2) {
                // Index 2 writes "NA" and no related dates or acknowledgements.
                filing.Form10IEAEarlierAYOldRegime = "NA";
            }

            // The seventh-proviso amounts and sub-flags are written only under a "Yes". A "No" or
            // blank writes just "N" for the main flag, leaving all sub-flags unset.
            if (cboSevenProvo.Text == "Yes") {
                filing.SeventhProvisio139 = "Y";
                // The non-short-circuit | means either a "Yes" in the combo or any deposit above
                // zero sets the flag. So a deposit of 5 with "No" selected still yields "Y" and
                // writes the amount.
                if (cboDiposited1Crore.Text == "Yes" | Conversion.Val(txtDiposited1Crore.Text) > 0d) {
                    filing.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    filing.AmtSeventhProvisio139i = JsonAmount(txtDiposited1Crore.Text);
                } else {
                    filing.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }
                // Unlike the deposit test, the travel and electricity flags follow only their
                // combo text. Their amounts are written only when that text is "Yes".
                if (cboTravelExpenses.Text == "Yes") {
                    filing.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    filing.AmtSeventhProvisio139ii = JsonAmount(txtTravelExpenses.Text);
                } else {
                    filing.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }
                if (cboElectric.Text == "Yes") {
                    filing.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    filing.AmtSeventhProvisio139iii = JsonAmount(txtElectric.Text);
                } else {
                    filing.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }
                // Clause iv gets only a Y/N flag here. Its detail rows are read from their own
                // sheet whether this flag is Y or N.
                if (cboclauseiv7provisio139i.Text == "Yes") {
                    filing.clauseiv7provisio139i = "Y";
                } else {
                    filing.clauseiv7provisio139i = "N";
                }
                // Reads rows 0 through NonEmptyRowCount-1, taking the nature from column 0 and the
                // amount from column 1. The list is created only when the sheet reports at least
                // one non-empty row.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0) {
                    filing.clauseiv7provisio139iDtls = new List<MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                    for (int row = 0; row <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; row++) {
                        var clause = new MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                        clause.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[row, 0].Value);
                        clause.clauseiv7provisio139iAmount = JsonAmount(sprclauseiv7provisio139iType_Sheet1.Cells[row, 1].Value);
                        filing.clauseiv7provisio139iDtls.Add(clause);
                    }
                }
            } else {
                filing.SeventhProvisio139 = "N";
            }
            // The receipt number and notice number are added only when their trimmed text is
            // non-empty, so blanks leave them unset.
            if (!string.IsNullOrEmpty(txtAcknowNo.Text.Trim())) {
                filing.ReceiptNo = Strings.Trim(txtAcknowNo.Text);
            }
            if (!string.IsNullOrEmpty(txtNoticeNo.Text.Trim())) {
                filing.NoticeNo = Strings.Trim(txtNoticeNo.Text);
            }
            // Each date is written only when IsDate accepts its text, and is then re-emitted as
            // yyyy-MM-dd.
            if (Information.IsDate(txtRetDate.Text)) {
                filing.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
            }
            if (Information.IsDate(mskNoticeDate.Text)) {
                filing.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }
            // The representative block exists only for exact "Yes". RepEmailID is copied
            // untrimmed, unlike RepName.
            if (cboAsseseeRepFlg.Text == "Yes") {
                filing.AsseseeRepFlg = "Y";
                filing.AssesseeRep = new MainJson.ITRJson.AssesseeRepJson();
                filing.AssesseeRep.RepName = Strings.Trim(txtReprName.Text);
                filing.AssesseeRep.RepEmailID = txtReprEmail.Text;
                // A blank representative country code defaults to 91. Otherwise the typed code is
                // converted through JsonAmount.
                if (string.IsNullOrEmpty(txtRepCode.Text)) {
                    filing.AssesseeRep.CountryCodeRepMobileNo = 91L;
                } else {
                    filing.AssesseeRep.CountryCodeRepMobileNo = JsonAmount(txtRepCode.Text);
                }
                filing.AssesseeRep.RepMobileNo = JsonAmount(txtReprMobile.Text);
            } else {
                filing.AsseseeRepFlg = "N";
            }
            if (Information.IsDate(cboITRDueDate.Text)) {
                filing.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            }

            // Income and deductions
            itr4.IncomeDeductions = new MainJson.ITRJson.IncomedeductionsJson();
            var income = itr4.IncomeDeductions;
            // Salary and business figures below are taken from the form's already computed text
            // boxes.
            income.IncomeFromBusinessProf = JsonAmount(txtBusinessIncome.Text);
            // GrossSalary rounds the raw sum once, while the three parts are each rounded on their
            // own. For example 100.4 + 200.4 + 0.4 gives a GrossSalary of 301, but the parts give
            // 100, 200 and 0.
            income.GrossSalary = checked((long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)));
            income.Salary = JsonAmount(txtSal.Text);
            income.PerquisitesValue = JsonAmount(txtSalPer.Text);
            income.ProfitsInSalary = JsonAmount(txtSalLieu.Text);
            // The allowance list is created only when the sheet has rows. Each row contributes an
            // entry even when its description is skipped.
            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0) {
                income.AllwncExemptUs10 = new MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json();
                income.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson>();
                for (int row = 0; row <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; row++) {
                    var allowance = new MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                    // The nature is copied from the cell's Value only when its displayed text
                    // starts with "Sec". Other rows carry only the amount from column 2. Column 1
                    // is not read.
                    if (sprSalAllowance_Sheet1.Cells[row, 0].Text.StartsWith("Sec")) {
                        allowance.SalNatureDesc = Conversions.ToString(sprSalAllowance_Sheet1.Cells[row, 0].Value);
                    }
                    allowance.SalOthAmount = JsonAmount(sprSalAllowance_Sheet1.Cells[row, 2].Value);
                    income.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(allowance);
                }
                // The exempt-allowance total comes from the text box, not from the rows just
                // added.
                income.AllwncExemptUs10.TotalAllwncExemptUs10 = JsonAmount(txtSalAllow.Text);
            }
            income.NetSalary = JsonAmount(txtSalNet.Text);
            // Same single rounding of the raw sum as GrossSalary, with the three section 16 parts
            // rounded separately. For example 49999.6 + 0 + 2500 gives 52500 for the total, with
            // parts of 50000, 0 and 2500.
            income.DeductionUs16 = checked((long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text)));
            income.DeductionUs16ia = JsonAmount(txtSal16iaDed.Text);
            income.EntertainmntalwncUs16ii = JsonAmount(txtSal16iiDed.Text);
            income.ProfessionalTaxUs16iii = JsonAmount(txtSal16iiiDed.Text);
            income.IncomeFromSal = JsonAmount(txtSalIncome.Text);

            // House property
            if (!string.IsNullOrEmpty(txtHousePropIncome.Text)) {
                income.PropertyDetails = new List<MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson>();
                // Each column from 1 to ColumnCount-1 is a possible property. Column 0 is never
                // read as a property. Within a column, rows 0–3 hold the address, state and PIN;
                // rows 4–6 hold co-ownership, share and occupancy; rows 9–19 hold rent figures;
                // and rows 20–23 hold country, zip and owner.
                for (int column = 1; column <= sprHouseProperty_Sheet1.ColumnCount - 1; column++) {
                    var cells = sprHouseProperty_Sheet1.Cells;
                    // A column becomes a property when any of the address, city or state cells has
                    // text, or when the letable value, unrealised rent, local taxes or
                    // borrowed-capital interest is non-zero. A column with only other figures is
                    // skipped.
                    if (!string.IsNullOrEmpty(cells[0, column].Text) | !string.IsNullOrEmpty(cells[1, column].Text) | !string.IsNullOrEmpty(cells[2, column].Text) | !(Conversion.Val(cells[9, column].Value) == 0d) | !(Conversion.Val(cells[10, column].Value) == 0d) | !(Conversion.Val(cells[11, column].Value) == 0d) | !(Conversion.Val(cells[16, column].Value) == 0d)) {
                        var property = new MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson();
                        // The serial number is the column index, not a running count. If column 2
                        // is skipped and column 3 is used, the properties are numbered 1 and 3.
                        property.HPSNo = Conversions.ToInteger(column.ToString());
                        property.AddressDetailWithZipCode = new MainJson.ITRJson.AddressDetailWithZipCodeJson();
                        property.AddressDetailWithZipCode.AddrDetail = cells[0, column].Text.Trim();
                        property.AddressDetailWithZipCode.CityOrTownOrDistrict = cells[1, column].Text.Trim();
                        property.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(cells[2, column].Text);
                        // For the state text "FOREIGN", the country code is the trimmed text after
                        // the first dash in row 20. For example "A - B" becomes "B", and text with
                        // no dash gives an empty code. The zip from row 21 is added only if
                        // non-empty, and no PIN is written.
                        if (cells[2, column].Text == "FOREIGN") {
                            if (cells[20, column].Text.Contains("-")) {
                                property.AddressDetailWithZipCode.CountryCode = Strings.Trim(cells[20, column].Text.Split(new char[] { '-' })[1]);
                            } else {
                                property.AddressDetailWithZipCode.CountryCode = "";
                            }
                            if (!string.IsNullOrEmpty(cells[21, column].Text)) {
                                property.AddressDetailWithZipCode.ZipCode = cells[21, column].Text;
                            }
                        } else {
                            // Any other state is treated as domestic, with country code "91". The
                            // PIN from row 3 is added only when that cell has text.
                            property.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
                            if (!string.IsNullOrEmpty(cells[3, column].Text)) {
                                property.AddressDetailWithZipCode.PinCode = JsonAmount(cells[3, column].Text);
                            }
                        }
                        // A blank owner cell defaults to "SE". Otherwise the cell's Value, not its
                        // displayed text, is converted to a string.
                        property.PropertyOwner = Conversions.ToString(string.IsNullOrEmpty(cells[22, column].Text) ? (object)"SE" : cells[22, column].Value);
                        property.PropertyOwnerOther = cells[23, column].Text;
                        // The co-owned flag is "YES" only when the row 4 value compares equal to
                        // "True", using binary (case-sensitive) comparison. Anything else,
                        // including an empty cell, gives "NO".
                        if (Operators.ConditionalCompareObjectEqual(cells[4, column].Value, "True", false)) {
                            property.PropCoOwnedFlg = "YES";
                        } else {
                            property.PropCoOwnedFlg = "NO";
                        }
                        // Row 5 holds the share as a fraction, scaled to a percentage with two
                        // decimals. For example 0.5 becomes 50, 0.33333 becomes 33.33, and 1
                        // becomes 100. Both branches yield the same number.
                        if (Math.Round(Conversion.Val(cells[5, column].Value) * 100d, 2) == 100d) {
                            property.AsseseeShareProperty = 100d;
                        } else {
                            property.AsseseeShareProperty = Math.Round(Conversion.Val(cells[5, column].Value) * 100d, 2);
                        }
                        // Co-owner rows are matched to this property when their column 0 value
                        // equals the property's column index. The list is created whenever the
                        // sheet has any rows, so a property with no match gets an empty list.
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0) {
                            property.CoOwners = new List<MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson>();
                            for (int row = 0; row <= sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; row++) {
                                if (Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[row, 0].Value) == Conversions.ToDouble(column.ToString())) {
                                    var coOwner = new MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson();
                                    // PAN and Aadhaar are added only when their cells have text.
                                    // The share in column 4 is taken as written, without the
                                    // scaling applied to the assessee's share.
                                    coOwner.CoOwnersSNo = Conversions.ToInteger(sprITR2CoOwnerProp_Sheet1.Cells[row, 0].Value);
                                    coOwner.NameCoOwner = sprITR2CoOwnerProp_Sheet1.Cells[row, 1].Text.Trim();
                                    if (!string.IsNullOrEmpty(sprITR2CoOwnerProp_Sheet1.Cells[row, 2].Text)) {
                                        coOwner.PAN_CoOwner = sprITR2CoOwnerProp_Sheet1.Cells[row, 2].Text.Trim();
                                    }
                                    if (!string.IsNullOrEmpty(sprITR2CoOwnerProp_Sheet1.Cells[row, 3].Text)) {
                                        coOwner.Aadhaar_CoOwner = sprITR2CoOwnerProp_Sheet1.Cells[row, 3].Text.Trim();
                                    }
                                    coOwner.PercentShareProperty = Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[row, 4].Value);
                                    property.CoOwners.Add(coOwner);
                                }
                            }
                        }
                        // Only the exact texts "Self-Occupied" and "Deemed let out" map to S and
                        // D. Any other text, including blank, is written as let out, "L".
                        if (cells[6, column].Text == "Self-Occupied") {
                            property.ifLetOut = "S";
                        } else if (cells[6, column].Text == "Deemed let out") {
                            property.ifLetOut = "D";
                        } else {
                            property.ifLetOut = "L";
                        }
                        // Tenant rows belong to this property when the number in column 0 equals
                        // the column index. As with co-owners, the list exists, possibly empty,
                        // whenever the sheet has rows.
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0) {
                            short tenantCount = 0;
                            property.TenantDetails = new List<MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson>();
                            for (int row = 0; row <= sprTenantDetails_Sheet1.NonEmptyRowCount - 1; row++) {
                                if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[row, 0].Text) == column) {
                                    var tenant = new MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson();
                                    // Tenant serials restart at 1 for each property and count only
                                    // matched rows. So the second matching tenant gets 2, even
                                    // when it sits on sheet row 7.
                                    int tenantNo = checked(tenantCount + 1);
                                    tenant.TenantSNo = Conversions.ToInteger(tenantNo.ToString());
                                    tenant.NameofTenant = sprTenantDetails_Sheet1.Cells[row, 1].Text.Trim();
                                    // Identifiers are kept only at their exact expected length,
                                    // measured on the untrimmed text: 10 characters for PAN or TAN
                                    // and 12 for Aadhaar. A value of another length, or one with
                                    // surrounding spaces, is dropped silently.
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[row, 2].Text) == 10) {
                                        tenant.PANofTenant = sprTenantDetails_Sheet1.Cells[row, 2].Text.Trim();
                                    }
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[row, 3].Text) == 12) {
                                        tenant.AadhaarofTenant = sprTenantDetails_Sheet1.Cells[row, 3].Text.Trim();
                                    }
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[row, 4].Text) == 10) {
                                        tenant.PANTANofTenant = sprTenantDetails_Sheet1.Cells[row, 4].Text.Trim();
                                    }
                                    property.TenantDetails.Add(tenant);
                                    tenantCount = checked((short)(tenantCount + 1));
                                }
                            }
                        }
                        property.Rentdetails = new MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson();
                        // Every rent figure is copied from rows 9 through 19 of the property's
                        // column. The split of ALV, deductions and income is computed elsewhere,
                        // not here.
                        var rent = new MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson();
                        rent.AnnualLetableValue = JsonAmount(cells[9, column].Value);
                        rent.RentNotRealized = JsonAmount(cells[10, column].Value);
                        rent.LocalTaxes = JsonAmount(cells[11, column].Value);
                        rent.TotalUnrealizedAndTax = JsonAmount(cells[12, column].Value);
                        rent.BalanceALV = JsonAmount(cells[13, column].Value);
                        rent.AnnualOfPropOwned = JsonAmount(cells[14, column].Value);
                        rent.ThirtyPercentOfBalance = JsonAmount(cells[15, column].Value);
                        rent.IntOnBorwCap = JsonAmount(cells[16, column].Value);
                        rent.TotalDeduct = JsonAmount(cells[17, column].Value);
                        rent.ArrearsUnrealizedRentRcvd = JsonAmount(cells[18, column].Value);
                        rent.IncomeOfHP = JsonAmount(cells[19, column].Value);
                        // Loan rows match this property when their column 0 text equals the column
                        // index as text, so "1" matches but "01" does not. Section24B is created
                        // whenever the sheet has rows, so an unmatched property gets an empty list
                        // and a total of 0.
                        if (sprHPInterest_Sheet1.NonEmptyRowCount > 0) {
                            rent.Section24B = new MainJson.ITRJson.ScheduleUs24BJSon();
                            rent.Section24B.Section24BDtls = new List<MainJson.ITRJson.ScheduleUs24BJSon.Section24BDtlsJson>();
                            double totalInterest = 0d;
                            for (int row = 0; row <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; row++) {
                                if (sprHPInterest_Sheet1.Cells[row, 0].Text == column.ToString()) {
                                    var loan = new MainJson.ITRJson.ScheduleUs24BJSon.Section24BDtlsJson();
                                    loan.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[row, 1].Value);
                                    loan.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[row, 2].Text);
                                    loan.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprHPInterest_Sheet1.Cells[row, 3].Text);
                                    if (Information.IsDate(sprHPInterest_Sheet1.Cells[row, 4].Text)) {
                                        loan.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[row, 4].Text), "yyyy-MM-dd");
                                    }
                                    loan.TotalLoanAmt = JsonAmount(sprHPInterest_Sheet1.Cells[row, 5].Value);
                                    loan.LoanOutstndngAmt = JsonAmount(sprHPInterest_Sheet1.Cells[row, 6].Value);
                                    loan.InterestUs24B = JsonAmount(sprHPInterest_Sheet1.Cells[row, 7].Value);
                                    // The total adds raw Val figures and rounds once, while each
                                    // row's InterestUs24B is rounded separately. For example
                                    // 1000.4 + 2000.4 gives a total of 3001, with rows of 1000 and
                                    // 2000.
                                    totalInterest += Conversion.Val(sprHPInterest_Sheet1.Cells[row, 7].Value);
                                    rent.Section24B.Section24BDtls.Add(loan);
                                }
                            }
                            rent.Section24B.TotalInterestUs24B = checked((long)Math.Round(totalInterest));
                        }
                        // Assigning the filled rent object here is what places the rent figures in
                        // the property. The property is then added to the list only after all its
                        // parts are set.
                        property.Rentdetails = rent;
                        income.PropertyDetails.Add(property);
                    }
                }
                // The chargeable total is copied from the text box, not summed from the
                // properties.
                income.TotalIncomeChargeableUnHP = JsonAmount(txtHousePropIncome.Text);
            }

            // Other sources
            income.IncomeOthSrc = JsonAmount(txtOtherIncom.Text);
            if (sprOS_Sheet1.NonEmptyRowCount > 0) {
                income.OthersInc = new MainJson.ITRJson.IncomedeductionsJson.OthersincJson();
                income.OthersInc.OthersIncDtlsOthSrc = new List<MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype>();
                for (int row = 0; row <= sprOS_Sheet1.NonEmptyRowCount - 1; row++) {
                    var other = new MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                    // Rows coded other than "OTH" store their code from column 0. "OTH" rows store
                    // the fixed code plus the free-text nature from column 1. In both cases the
                    // amount comes from column 2.
                    if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[row, 0].Value, "OTH", false)) {
                        other.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[row, 0].Value);
                    } else {
                        other.OthSrcNatureDesc = "OTH";
                        other.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[row, 1].Text;
                    }
                    other.OthSrcOthAmount = JsonAmount(sprOS_Sheet1.Cells[row, 2].Value);
                    // The entry is added before its dividend breakdown is set. Because the list
                    // holds the same object, the breakdown filled below still appears in the
                    // output.
                    income.OthersInc.OthersIncDtlsOthSrc.Add(other);
                    // Every "DIV" row receives the same quarterly split, read from row 0, columns
                    // 1–5, of the accrual sheet. Two dividend rows would therefore carry identical
                    // breakdowns.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[row, 0].Value, "DIV", false)) {
                        other.DividendInc = new MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson();
                        other.DividendInc.DateRange = new MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon();
                        other.DividendInc.DateRange.Upto15Of6 = JsonAmount(sprOSAccruDtls_Sheet1.Cells[0, 1].Value);
                        other.DividendInc.DateRange.Upto15Of9 = JsonAmount(sprOSAccruDtls_Sheet1.Cells[0, 2].Value);
                        other.DividendInc.DateRange.Up16Of9To15Of12 = JsonAmount(sprOSAccruDtls_Sheet1.Cells[0, 3].Value);
                        other.DividendInc.DateRange.Up16Of12To15Of3 = JsonAmount(sprOSAccruDtls_Sheet1.Cells[0, 4].Value);
                        other.DividendInc.DateRange.Up16Of3To31Of3 = JsonAmount(sprOSAccruDtls_Sheet1.Cells[0, 5].Value);
                    }
                }
            }
            // The 57(iia) deduction and both gross-total figures come straight from computed text
            // boxes.
            income.DeductionUs57iia = JsonAmount(txtDed57iia.Text);
            income.GrossTotIncome = JsonAmount(txtGrossTotalIncome.Text);
            income.GrossTotIncomeIncLTCG112A = JsonAmount(txtGrossTotIncomeIncLTCG112A.Text);

            // Chapter VI-A deductions claimed
            income.UsrDeductUndChapVIA = new MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson();
            var claimed = income.UsrDeductUndChapVIA;
            // Each deduction row is routed by its section code in column 0, and the claimed amount
            // is read from column 1. Codes not listed in the switch are ignored. If a code appears
            // on two rows, the later row's amount overwrites the earlier one.
            for (int row = 0; row <= sprDeduction_Sheet1.NonEmptyRowCount - 1; row++) {
                object amount = sprDeduction_Sheet1.Cells[row, 1].Value;
                switch (sprDeduction_Sheet1.Cells[row, 0].Text) {
                    case "80C":
                        claimed.Section80C = JsonAmount(amount);
                        break;
                    case "80CCC":
                        claimed.Section80CCC = JsonAmount(amount);
                        // The 80CCC pension details are built only while handling an 80CCC row and
                        // only when the pension sheet has rows. Otherwise the break leaves
                        // PensionContribution80CCC unset.
                        if (spr80cccPensionfund_Sheet1.NonEmptyRowCount <= 0) {
                            break;
                        }
                        claimed.PensionContribution80CCC = new List<MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson>();
                        for (int fundRow = 0; fundRow <= spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1; fundRow++) {
                            var fund = new MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson();
                            fund.TypeofIdentifier = spr80cccPensionfund_Sheet1.Cells[fundRow, 0].Text;
                            fund.NameofIdentifier = spr80cccPensionfund_Sheet1.Cells[fundRow, 1].Text;
                            // Pension amounts are read from the cell's Text, unlike the claimed
                            // amounts, which use Value.
                            fund.Amount = JsonAmount(spr80cccPensionfund_Sheet1.Cells[fundRow, 2].Text);
                            claimed.PensionContribution80CCC.Add(fund);
                        }
                        break;
                    case "80CCDEmployeeOrSE":
                        claimed.Section80CCDEmployeeOrSE = JsonAmount(amount);
                        break;
                    case "80CCD1B":
                        claimed.Section80CCD1B = JsonAmount(amount);
                        break;
                    case "80CCDEmployer":
                        claimed.Section80CCDEmployer = JsonAmount(amount);
                        break;
                    case "80D":
                        claimed.Section80D = JsonAmount(amount);
                        break;
                    case "80DD":
                        claimed.Section80DD = JsonAmount(amount);
                        break;
                    case "80DDB":
                        // For 80DDB, column 3 gives the user type through
                        // TPITRMod1.get80DDBUserTypeInt and column 4 gives the disease name,
                        // besides the amount.
                        claimed.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[row, 3].Text));
                        claimed.NameOfSpecDisease80DDB = Conversions.ToString(sprDeduction_Sheet1.Cells[row, 4].Value);
                        claimed.Section80DDB = JsonAmount(amount);
                        break;
                    case "80E":
                        claimed.Section80E = JsonAmount(amount);
                        break;
                    case "80EE":
                        claimed.Section80EE = JsonAmount(amount);
                        break;
                    case "80EEA":
                        claimed.Section80EEA = JsonAmount(amount);
                        break;
                    case "80EEB":
                        claimed.Section80EEB = JsonAmount(amount);
                        break;
                    case "80G":
                        claimed.Section80G = JsonAmount(amount);
                        break;
                    case "80GG":
                        claimed.Section80GG = JsonAmount(amount);
                        // For 80GG, column 3 is reused as the Form 10BA acknowledgement, copied as
                        // displayed.
                        claimed.Form10BAAckNum = sprDeduction_Sheet1.Cells[row, 3].Text;
                        break;
                    case "80GGC":
                        claimed.Section80GGC = JsonAmount(amount);
                        break;
                    case "80U":
                        claimed.Section80U = JsonAmount(amount);
                        break;
                    case "80TTA":
                        claimed.Section80TTA = JsonAmount(amount);
                        break;
                    case "80TTB":
                        claimed.Section80TTB = JsonAmount(amount);
                        break;
                    case "80CCH":
                        claimed.AnyOthSec80CCH = JsonAmount(amount);
                        break;
                }
            }
            // PRAN numbers are listed from column 0 of their sheet, independently of whether any
            // 80CCD row exists.
            if (sprPRANNo_Sheet1.NonEmptyRowCount > 0) {
                claimed.PRANDtls = new List<MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson>();
                for (int row = 0; row <= sprPRANNo_Sheet1.NonEmptyRowCount - 1; row++) {
                    var pran = new MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson();
                    pran.PRANNum = sprPRANNo_Sheet1.Cells[row, 0].Text;
                    claimed.PRANDtls.Add(pran);
                }
            }
            // The claimed total is copied from txtDeduction rather than summed from the switch
            // above.
            claimed.TotalChapVIADeductions = JsonAmount(txtDeduction.Text);

            // Chapter VI-A deductions allowed
            income.DeductUndChapVIA = new MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson();
            var allowed = income.DeductUndChapVIA;
            // The same rows are walked again for allowed amounts from column 2. This pass sets
            // only the section figures: the 80CCC pension list, 80DDB details and 80GG
            // acknowledgement appear only in the claimed block.
            for (int row = 0; row <= sprDeduction_Sheet1.NonEmptyRowCount - 1; row++) {
                object amount = sprDeduction_Sheet1.Cells[row, 2].Value;
                switch (sprDeduction_Sheet1.Cells[row, 0].Text) {
                    case "80C":
                        allowed.Section80C = JsonAmount(amount);
                        break;
                    case "80CCC":
                        allowed.Section80CCC = JsonAmount(amount);
                        break;
                    case "80CCDEmployeeOrSE":
                        allowed.Section80CCDEmployeeOrSE = JsonAmount(amount);
                        break;
                    case "80CCD1B":
                        allowed.Section80CCD1B = JsonAmount(amount);
                        break;
                    case "80CCDEmployer":
                        allowed.Section80CCDEmployer = JsonAmount(amount);
                        break;
                    case "80D":
                        allowed.Section80D = JsonAmount(amount);
                        break;
                    case "80DD":
                        allowed.Section80DD = JsonAmount(amount);
                        break;
                    case "80DDB":
                        allowed.Section80DDB = JsonAmount(amount);
                        break;
                    case "80E":
                        allowed.Section80E = JsonAmount(amount);
                        break;
                    case "80EE":
                        allowed.Section80EE = JsonAmount(amount);
                        break;
                    case "80EEA":
                        allowed.Section80EEA = JsonAmount(amount);
                        break;
                    case "80EEB":
                        allowed.Section80EEB = JsonAmount(amount);
                        break;
                    case "80G":
                        allowed.Section80G = JsonAmount(amount);
                        break;
                    case "80GG":
                        allowed.Section80GG = JsonAmount(amount);
                        break;
                    case "80GGC":
                        allowed.Section80GGC = JsonAmount(amount);
                        break;
                    case "80U":
                        allowed.Section80U = JsonAmount(amount);
                        break;
                    case "80TTA":
                        allowed.Section80TTA = JsonAmount(amount);
                        break;
                    case "80TTB":
                        allowed.Section80TTB = JsonAmount(amount);
                        break;
                    case "80CCH":
                        allowed.AnyOthSec80CCH = JsonAmount(amount);
                        break;
                }
            }
            // The allowed total and TotalIncome again come from their computed text boxes.
            allowed.TotalChapVIADeductions = JsonAmount(txtTotalDeduction.Text);
            income.TotalIncome = JsonAmount(txtTotalIncome.Text);

            // Tax computation
            itr4.TaxComputation = new MainJson.ITRJson.TaxcomputationJson();
            var tax = itr4.TaxComputation;
            // Every tax computation figure is copied from its text box. No arithmetic linking tax,
            // rebate, cess and liability happens here.
            tax.TotalTaxPayable = JsonAmount(txtTaxPayableIncome.Text);
            tax.Rebate87A = JsonAmount(txt87A.Text);
            tax.TaxPayableOnRebate = JsonAmount(txtTaxPayableAfterRebate.Text);
            tax.EducationCess = JsonAmount(txtEducationCess.Text);
            tax.GrossTaxLiability = JsonAmount(txtTaxPlusSCEduCess.Text);
            // Section 89 relief is written only when its value is non-zero, negative included. A
            // zero leaves it unset.
            if (Conversion.Val(txtRelief89.Text) != 0d) {
                tax.Section89 = JsonAmount(txtRelief89.Text);
            }
            tax.NetTaxLiability = JsonAmount(txtBalanceTaxPayable.Text);
            // The interest and fee figures are always written, with 0 for blank boxes.
            tax.IntrstPay = new MainJson.ITRJson.TaxcomputationJson.IntrstpayJson();
            tax.IntrstPay.IntrstPayUs234A = JsonAmount(txtInterest234A.Text);
            tax.IntrstPay.IntrstPayUs234B = JsonAmount(txtInterest234B.Text);
            tax.IntrstPay.IntrstPayUs234C = JsonAmount(txtInterest234C.Text);
            tax.IntrstPay.LateFilingFee234F = JsonAmount(txtInterest234F.Text);
            tax.IntrstPay.FeeFurnish234I = JsonAmount(txtInterest234I.Text);
            tax.TotTaxPlusIntrstPay = JsonAmount(txtTotTxplsIntrst.Text);

            // Taxes paid
            itr4.TaxPaid = new MainJson.ITRJson.TaxpaidJson();
            // Taxes paid and the balance payable come from summary text boxes. The per-challan and
            // per-deductor detail is built in the schedules further down.
            itr4.TaxPaid.TaxesPaid = new MainJson.ITRJson.TaxpaidJson.TaxespaidJson();
            itr4.TaxPaid.TaxesPaid.AdvanceTax = JsonAmount(txtAdvTaxPaid.Text);
            itr4.TaxPaid.TaxesPaid.TDS = JsonAmount(txtTDSPaid.Text);
            itr4.TaxPaid.TaxesPaid.TCS = JsonAmount(txtTCSPaid.Text);
            itr4.TaxPaid.TaxesPaid.SelfAssessmentTax = JsonAmount(txtSATaxPaid.Text);
            itr4.TaxPaid.TaxesPaid.TotalTaxesPaid = JsonAmount(txtTotalTaxPaid.Text);
            itr4.TaxPaid.BalTaxPayable = JsonAmount(txtTaxPayable.Text);

            // Refund and bank accounts
            itr4.Refund = new MainJson.ITRJson.RefundJson();
            itr4.Refund.RefundDue = JsonAmount(txtRefund.Text);
            itr4.Refund.BankAccountDtls = new MainJson.ITRJson.RefundJson.BankaccountdtlsJson();
            itr4.Refund.BankAccountDtls.AddtnlBankDetails = new List<MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson>();
            for (int row = 0; row <= sprSchBA_Sheet1.NonEmptyRowCount - 1; row++) {
                var bank = new MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson();
                // IFSC is trimmed and uppercased. Name and account number are only trimmed, and
                // the account type is the cell Value as a string.
                bank.IFSCCode = Strings.UCase(Strings.Trim(sprSchBA_Sheet1.Cells[row, 0].Text));
                bank.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[row, 1].Text);
                bank.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[row, 2].Text);
                bank.AccountType = Conversions.ToString(sprSchBA_Sheet1.Cells[row, 3].Value);
                // UseForRefund is the string "true" or "false", not a JSON boolean. Only a cell
                // reading exactly "Yes" gives "true".
                bank.UseForRefund = sprSchBA_Sheet1.Cells[row, 4].Text == "Yes" ? "true" : "false";
                itr4.Refund.BankAccountDtls.AddtnlBankDetails.Add(bank);
            }

            // Schedule 80G
            if (Conversion.Val(txtTotalDonat80G.Text) > 0d | Conversion.Val(txtTotEligibleDonat80G.Text) > 0d) {
                itr4.Schedule80G = new MainJson.ITRJson.Schedule80gJson();
                // All four donee sheets share one column layout: 0 name, 1 address, 2 city, 3
                // state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total, 10 eligible, 11
                // transaction reference and 12 IFSC. A change to that layout must be made in all
                // four loops.
                if (spr80GA_Sheet1.NonEmptyRowCount > 0) {
                    itr4.Schedule80G.Don100Percent = new MainJson.ITRJson.Schedule80gJson.Don100percentJson();
                    itr4.Schedule80G.Don100Percent.DoneeWithPan = new List<MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (int row = 0; row <= spr80GA_Sheet1.NonEmptyRowCount - 1; row++) {
                        var donee = new MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donee.DoneeWithPanName = spr80GA_Sheet1.Cells[row, 0].Text;
                        donee.DoneePAN = spr80GA_Sheet1.Cells[row, 5].Text;
                        donee.ArnNbr = spr80GA_Sheet1.Cells[row, 6].Text;
                        donee.AddressDetail = new MainJson.ITRJson.AddressdetailJson();
                        donee.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[row, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[row, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[row, 3].Text);
                        donee.AddressDetail.PinCode = JsonAmount(spr80GA_Sheet1.Cells[row, 4].Text);
                        donee.DonationAmtCash = JsonAmount(spr80GA_Sheet1.Cells[row, 7].Value);
                        donee.DonationAmtOtherMode = JsonAmount(spr80GA_Sheet1.Cells[row, 8].Value);
                        donee.DonationAmt = JsonAmount(spr80GA_Sheet1.Cells[row, 9].Value);
                        donee.EligibleDonationAmt = JsonAmount(spr80GA_Sheet1.Cells[row, 10].Value);
                        donee.TransactionRefNum = spr80GA_Sheet1.Cells[row, 11].Text;
                        donee.IFSCCode = spr80GA_Sheet1.Cells[row, 12].Text;
                        itr4.Schedule80G.Don100Percent.DoneeWithPan.Add(donee);
                    }
                    // Category totals come from the A-row text boxes, not from the donee rows.
                    itr4.Schedule80G.Don100Percent.TotDon100PercentCash = JsonAmount(txtCashDonationA.Text);
                    itr4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = JsonAmount(txtOthDonationA.Text);
                    itr4.Schedule80G.Don100Percent.TotDon100Percent = JsonAmount(txtAmtDonationA.Text);
                    itr4.Schedule80G.Don100Percent.TotEligibleDon100Percent = JsonAmount(txtELgAmtDonationA.Text);
                }
                // Same layout as the first category, read from the B sheet and totalled from the B
                // text boxes.
                if (spr80GB_Sheet1.NonEmptyRowCount > 0) {
                    itr4.Schedule80G.Don50PercentNoApprReqd = new MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson();
                    itr4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (int row = 0; row <= spr80GB_Sheet1.NonEmptyRowCount - 1; row++) {
                        var donee = new MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donee.DoneeWithPanName = spr80GB_Sheet1.Cells[row, 0].Text;
                        donee.DoneePAN = spr80GB_Sheet1.Cells[row, 5].Text;
                        donee.ArnNbr = spr80GB_Sheet1.Cells[row, 6].Text;
                        donee.AddressDetail = new MainJson.ITRJson.AddressdetailJson();
                        donee.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[row, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[row, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[row, 3].Text);
                        donee.AddressDetail.PinCode = JsonAmount(spr80GB_Sheet1.Cells[row, 4].Text);
                        donee.DonationAmtCash = JsonAmount(spr80GB_Sheet1.Cells[row, 7].Value);
                        donee.DonationAmtOtherMode = JsonAmount(spr80GB_Sheet1.Cells[row, 8].Value);
                        donee.DonationAmt = JsonAmount(spr80GB_Sheet1.Cells[row, 9].Value);
                        donee.EligibleDonationAmt = JsonAmount(spr80GB_Sheet1.Cells[row, 10].Value);
                        donee.TransactionRefNum = spr80GB_Sheet1.Cells[row, 11].Text;
                        donee.IFSCCode = spr80GB_Sheet1.Cells[row, 12].Text;
                        itr4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(donee);
                    }
                    itr4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = JsonAmount(txtCashDonationB.Text);
                    itr4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = JsonAmount(txtOthDonationB.Text);
                    itr4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = JsonAmount(txtAmtDonationB.Text);
                    itr4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = JsonAmount(txtELgAmtDonationB.Text);
                }
                // Same layout again, from the C sheet with the C totals.
                if (spr80GC_Sheet1.NonEmptyRowCount > 0) {
                    itr4.Schedule80G.Don100PercentApprReqd = new MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson();
                    itr4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (int row = 0; row <= spr80GC_Sheet1.NonEmptyRowCount - 1; row++) {
                        var donee = new MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donee.DoneeWithPanName = spr80GC_Sheet1.Cells[row, 0].Text;
                        donee.DoneePAN = spr80GC_Sheet1.Cells[row, 5].Text;
                        donee.ArnNbr = spr80GC_Sheet1.Cells[row, 6].Text;
                        donee.AddressDetail = new MainJson.ITRJson.AddressdetailJson();
                        donee.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[row, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[row, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[row, 3].Text);
                        donee.AddressDetail.PinCode = JsonAmount(spr80GC_Sheet1.Cells[row, 4].Text);
                        donee.DonationAmtCash = JsonAmount(spr80GC_Sheet1.Cells[row, 7].Value);
                        donee.DonationAmtOtherMode = JsonAmount(spr80GC_Sheet1.Cells[row, 8].Value);
                        donee.DonationAmt = JsonAmount(spr80GC_Sheet1.Cells[row, 9].Value);
                        donee.EligibleDonationAmt = JsonAmount(spr80GC_Sheet1.Cells[row, 10].Value);
                        donee.TransactionRefNum = spr80GC_Sheet1.Cells[row, 11].Text;
                        donee.IFSCCode = spr80GC_Sheet1.Cells[row, 12].Text;
                        itr4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(donee);
                    }
                    itr4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = JsonAmount(txtCashDonationC.Text);
                    itr4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = JsonAmount(txtOthDonationC.Text);
                    itr4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = JsonAmount(txtAmtDonationC.Text);
                    itr4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = JsonAmount(txtELgAmtDonationC.Text);
                }
                // Same layout, from the D sheet. Its cash total is read from txtCashDonationd.
                if (spr80GD_Sheet1.NonEmptyRowCount > 0) {
                    itr4.Schedule80G.Don50PercentApprReqd = new MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson();
                    itr4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (int row = 0; row <= spr80GD_Sheet1.NonEmptyRowCount - 1; row++) {
                        var donee = new MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donee.DoneeWithPanName = spr80GD_Sheet1.Cells[row, 0].Text;
                        donee.DoneePAN = spr80GD_Sheet1.Cells[row, 5].Text;
                        donee.ArnNbr = spr80GD_Sheet1.Cells[row, 6].Text;
                        donee.AddressDetail = new MainJson.ITRJson.AddressdetailJson();
                        donee.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[row, 1].Text;
                        donee.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[row, 2].Text;
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[row, 3].Text);
                        donee.AddressDetail.PinCode = JsonAmount(spr80GD_Sheet1.Cells[row, 4].Text);
                        donee.DonationAmtCash = JsonAmount(spr80GD_Sheet1.Cells[row, 7].Value);
                        donee.DonationAmtOtherMode = JsonAmount(spr80GD_Sheet1.Cells[row, 8].Value);
                        donee.DonationAmt = JsonAmount(spr80GD_Sheet1.Cells[row, 9].Value);
                        donee.EligibleDonationAmt = JsonAmount(spr80GD_Sheet1.Cells[row, 10].Value);
                        donee.TransactionRefNum = spr80GD_Sheet1.Cells[row, 11].Text;
                        donee.IFSCCode = spr80GD_Sheet1.Cells[row, 12].Text;
                        itr4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(donee);
                    }
                    itr4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = JsonAmount(txtCashDonationd.Text);
                    itr4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = JsonAmount(txtOthDonationD.Text);
                    itr4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = JsonAmount(txtAmtDonationD.Text);
                    itr4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = JsonAmount(txtELgAmtDonationD.Text);
                }
                // The overall 80G totals are written whenever the schedule exists, including when
                // no category sheet had rows.
                itr4.Schedule80G.TotalDonationsUs80GCash = JsonAmount(txtTotalCashDonat80G.Text);
                itr4.Schedule80G.TotalDonationsUs80GOtherMode = JsonAmount(txtTotalOthDonat80G.Text);
                itr4.Schedule80G.TotalDonationsUs80G = JsonAmount(txtTotalDonat80G.Text);
                itr4.Schedule80G.TotalEligibleDonationsUs80G = JsonAmount(txtTotEligibleDonat80G.Text);
            }

            // Schedule 80D
            if (cboStatus.Text != "Firm" & !blnNewTaxRegime) {
                itr4.Schedule80D = new MainJson.ITRJson.Schedule80dJSon();
                itr4.Schedule80D.Sec80DSelfFamSrCtznHealth = new MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
                var health = itr4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                // Exact "Yes" and "No" map to Y and N. Any other text, including blank, gives "S"
                // for self and "P" for parents below.
                if (cboSeniorCitizenFlag.Text == "Yes") {
                    health.SeniorCitizenFlag = "Y";
                } else if (cboSeniorCitizenFlag.Text == "No") {
                    health.SeniorCitizenFlag = "N";
                } else {
                    health.SeniorCitizenFlag = "S";
                }
                health.SelfAndFamily = JsonAmount(txtSelfAndFamily.Text);
                health.HealthInsPremSlfFam = JsonAmount(txtHealthInsPremSlfFam.Text);
                health.PrevHlthChckUpSlfFam = JsonAmount(txtPrevHlthChckUpSlfFam.Text);
                health.SelfAndFamilySeniorCitizen = JsonAmount(txtSelfAndFamilySeniorCitizen.Text);
                health.HlthInsPremSlfFamSrCtzn = JsonAmount(txtHlthInsPremSlfFamSrCtzn.Text);
                health.PrevHlthChckUpSlfFamSrCtzn = JsonAmount(txtPrevHlthChckUpSlfFamSrCtzn.Text);
                health.MedicalExpSlfFamSrCtzn = JsonAmount(txtMedicalExpSlfFamSrCtzn.Text);
                if (cboParentsSeniorCitizenFlag.Text == "Yes") {
                    health.ParentsSeniorCitizenFlag = "Y";
                } else if (cboParentsSeniorCitizenFlag.Text == "No") {
                    health.ParentsSeniorCitizenFlag = "N";
                } else {
                    health.ParentsSeniorCitizenFlag = "P";
                }
                health.Parents = JsonAmount(txtParents.Text);
                health.HlthInsPremParents = JsonAmount(txtHlthInsPremParents.Text);
                health.PrevHlthChckUpParents = JsonAmount(txtPrevHlthChckUpParents.Text);
                health.ParentsSeniorCitizen = JsonAmount(txtParentsSeniorCitizen.Text);
                health.HlthInsPremParentsSrCtzn = JsonAmount(txtHlthInsPremParentsSrCtzn.Text);
                health.PrevHlthChckUpParentsSrCtzn = JsonAmount(txtPrevHlthChckUpParentsSrCtzn.Text);
                health.MedicalExpParentsSrCtzn = JsonAmount(txtMedicalExpParentsSrCtzn.Text);
                health.EligibleAmountOfDedn = JsonAmount(txtEligibleAmountOfDedn.Text);
            }
            // Each insurance detail list is built only when its premium box is above zero. It
            // reads the matching sheet (1a, 1b, 2a, 2b) as insurer, policy and amount, and sets
            // TotalPayments from that same premium box.
            if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d) {
                var health = itr4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                health.Sec80DSelfFamHIDtls = new MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamHIDtlsJson();
                health.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (int row = 0; row <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; row++) {
                    var insurance = new MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    insurance.InsurerName = spr80DHealthIns1a_Sheet1.Cells[row, 0].Text;
                    insurance.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[row, 1].Text;
                    insurance.HealthInsAmt = JsonAmount(spr80DHealthIns1a_Sheet1.Cells[row, 2].Text);
                    health.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(insurance);
                }
                health.Sec80DSelfFamHIDtls.TotalPayments = JsonAmount(txtHealthInsPremSlfFam.Text);
            }
            if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d) {
                var health = itr4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                health.Sec80DSelfFamSrCtznHIDtls = new MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                health.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (int row = 0; row <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; row++) {
                    var insurance = new MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    insurance.InsurerName = spr80DHealthIns1b_Sheet1.Cells[row, 0].Text;
                    insurance.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[row, 1].Text;
                    insurance.HealthInsAmt = JsonAmount(spr80DHealthIns1b_Sheet1.Cells[row, 2].Text);
                    health.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(insurance);
                }
                health.Sec80DSelfFamSrCtznHIDtls.TotalPayments = JsonAmount(txtHlthInsPremSlfFamSrCtzn.Text);
            }
            if (Conversion.Val(txtHlthInsPremParents.Text) > 0d) {
                var health = itr4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                health.Sec80DParentsHIDtls = new MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsHIDtlsJson();
                health.Sec80DParentsHIDtls.Sch80DInsDtls = new List<MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (int row = 0; row <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; row++) {
                    var insurance = new MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    insurance.InsurerName = spr80DHealthIns2a_Sheet1.Cells[row, 0].Text;
                    insurance.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[row, 1].Text;
                    insurance.HealthInsAmt = JsonAmount(spr80DHealthIns2a_Sheet1.Cells[row, 2].Text);
                    health.Sec80DParentsHIDtls.Sch80DInsDtls.Add(insurance);
                }
                health.Sec80DParentsHIDtls.TotalPayments = JsonAmount(txtHlthInsPremParents.Text);
            }
            if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d) {
                var health = itr4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                health.Sec80DParentsSrCtznHIDtls = new MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsSrCtznHIDtlsJson();
                health.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (int row = 0; row <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; row++) {
                    var insurance = new MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    insurance.InsurerName = spr80DHealthIns2b_Sheet1.Cells[row, 0].Text;
                    insurance.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[row, 1].Text;
                    insurance.HealthInsAmt = JsonAmount(spr80DHealthIns2b_Sheet1.Cells[row, 2].Text);
                    health.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(insurance);
                }
                health.Sec80DParentsSrCtznHIDtls.TotalPayments = JsonAmount(txtHlthInsPremParentsSrCtzn.Text);
            }

            // Schedules 80DD and 80U
            if (spr80DD_Sheet1.NonEmptyRowCount > 0) {
                itr4.Schedule80DD = new MainJson.ITRJson.Schedule80DDJson();
                for (int row = 0; row <= spr80DD_Sheet1.NonEmptyRowCount - 1; row++) {
                    itr4.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[row, 0].Value);
                    itr4.Schedule80DD.DeductionAmount = JsonAmount(spr80DD_Sheet1.Cells[row, 1].Value);
                    itr4.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[row, 2].Value);
                    itr4.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[row, 3].Text;
                    // The Aadhaar, Form 10-IA acknowledgement and UDID values go through
                    // TrimSpaces. The PAN is copied as displayed.
                    itr4.Schedule80DD.DependentAadhaar = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[row, 4].Text);
                    itr4.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[row, 5].Value);
                    itr4.Schedule80DD.Form10IAAckNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[row, 6].Text);
                    itr4.Schedule80DD.UDIDNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[row, 7].Text);
                }
            }
            // As with 80DD, each 80U row overwrites the same fields, leaving the last row's
            // values. Here the acknowledgement and UDID are copied without TrimSpaces.
            if (spr80U_Sheet1.NonEmptyRowCount > 0) {
                itr4.Schedule80U = new MainJson.ITRJson.Schedule80UJson();
                for (int row = 0; row <= spr80U_Sheet1.NonEmptyRowCount - 1; row++) {
                    itr4.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[row, 0].Value);
                    itr4.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[row, 1].Value);
                    itr4.Schedule80U.DeductionAmount = JsonAmount(spr80U_Sheet1.Cells[row, 2].Value);
                    itr4.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[row, 3].Text;
                    itr4.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[row, 4].Text;
                }
            }

            // Schedule 80GGC
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0) {
                itr4.Schedule80GGC = new MainJson.ITRJson.Schedule80GGCJson();
                itr4.Schedule80GGC.Schedule80GGCDetails = new List<MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                for (int row = 0; row <= spr80GGC_Sheet1.NonEmptyRowCount - 1; row++) {
                    var donation = new MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[row, 0].Text)) {
                        donation.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[row, 0].Text), "yyyy-MM-dd");
                    }
                    donation.DonationAmtCash = JsonAmount(spr80GGC_Sheet1.Cells[row, 1].Text);
                    donation.DonationAmtOtherMode = JsonAmount(spr80GGC_Sheet1.Cells[row, 2].Text);
                    donation.DonationAmt = JsonAmount(spr80GGC_Sheet1.Cells[row, 3].Text);
                    donation.EligibleDonationAmt = JsonAmount(spr80GGC_Sheet1.Cells[row, 4].Text);
                    donation.TransactionRefNum = spr80GGC_Sheet1.Cells[row, 5].Text;
                    donation.IFSCCode = spr80GGC_Sheet1.Cells[row, 6].Text;
                    donation.PoliticalPartyName = spr80GGC_Sheet1.Cells[row, 7].Text;
                    donation.PoliticalPartyPAN = spr80GGC_Sheet1.Cells[row, 8].Text;
                    itr4.Schedule80GGC.Schedule80GGCDetails.Add(donation);
                }
                // The 80GGC totals come from their text boxes.
                itr4.Schedule80GGC.TotalDonationAmtCash80GGC = JsonAmount(txt80GGCCash.Text);
                itr4.Schedule80GGC.TotalDonationAmtOtherMode80GGC = JsonAmount(txt80GGCOther.Text);
                itr4.Schedule80GGC.TotalDonationsUs80GGC = JsonAmount(txt80GGCTotal.Text);
                itr4.Schedule80GGC.TotalEligibleDonationAmt80GGC = JsonAmount(txt80GGCeligibleamt.Text);
            }

            // Loan interest schedules
            if (Conversion.Val(txtTot80E.Text) > 0d) {
                itr4.Schedule80E = new MainJson.ITRJson.Schedule80EJSon();
                itr4.Schedule80E.Schedule80EDtls = new List<MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                for (int row = 0; row <= sprInt80E_Sheet1.NonEmptyRowCount - 1; row++) {
                    var loan = new MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                    loan.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[row, 0].Value);
                    loan.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[row, 1].Text);
                    loan.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[row, 2].Text);
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[row, 3].Text)) {
                        loan.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[row, 3].Text), "yyyy-MM-dd");
                    }
                    loan.TotalLoanAmt = JsonAmount(sprInt80E_Sheet1.Cells[row, 4].Value);
                    loan.LoanOutstndngAmt = JsonAmount(sprInt80E_Sheet1.Cells[row, 5].Value);
                    loan.Interest80E = JsonAmount(sprInt80E_Sheet1.Cells[row, 6].Value);
                    itr4.Schedule80E.Schedule80EDtls.Add(loan);
                }
                itr4.Schedule80E.TotalInterest80E = JsonAmount(txtTot80E.Text);
            }
            if (Conversion.Val(txtTot80EE.Text) > 0d) {
                itr4.Schedule80EE = new MainJson.ITRJson.Schedule80EEJson();
                itr4.Schedule80EE.Schedule80EEDtls = new List<MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                for (int row = 0; row <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; row++) {
                    var loan = new MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                    loan.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[row, 0].Value);
                    loan.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[row, 1].Text);
                    loan.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[row, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[row, 3].Text)) {
                        loan.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[row, 3].Text), "yyyy-MM-dd");
                    }
                    loan.TotalLoanAmt = JsonAmount(sprInt80EE_Sheet1.Cells[row, 4].Value);
                    loan.LoanOutstndngAmt = JsonAmount(sprInt80EE_Sheet1.Cells[row, 5].Value);
                    loan.Interest80EE = JsonAmount(sprInt80EE_Sheet1.Cells[row, 6].Value);
                    itr4.Schedule80EE.Schedule80EEDtls.Add(loan);
                }
                itr4.Schedule80EE.TotalInterest80EE = JsonAmount(txtTot80EE.Text);
            }
            if (Conversion.Val(txtTot80EEA.Text) > 0d) {
                itr4.Schedule80EEA = new MainJson.ITRJson.Schedule80EEAJSon();
                // Schedule 80EEA also carries the property's stamp duty value from its own box.
                itr4.Schedule80EEA.PropStmpDtyVal = JsonAmount(txt80EEAStampValue.Text);
                itr4.Schedule80EEA.Schedule80EEADtls = new List<MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                for (int row = 0; row <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; row++) {
                    var loan = new MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                    loan.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[row, 0].Value);
                    loan.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[row, 1].Text);
                    loan.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[row, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[row, 3].Text)) {
                        loan.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[row, 3].Text), "yyyy-MM-dd");
                    }
                    loan.TotalLoanAmt = JsonAmount(sprInt80EEA_Sheet1.Cells[row, 4].Value);
                    loan.LoanOutstndngAmt = JsonAmount(sprInt80EEA_Sheet1.Cells[row, 5].Value);
                    loan.Interest80EEA = JsonAmount(sprInt80EEA_Sheet1.Cells[row, 6].Value);
                    itr4.Schedule80EEA.Schedule80EEADtls.Add(loan);
                }
                itr4.Schedule80EEA.TotalInterest80EEA = JsonAmount(txtTot80EEA.Text);
            }
            if (Conversion.Val(txtTot80EEB.Text) > 0d) {
                itr4.Schedule80EEB = new MainJson.ITRJson.Schedule80EEBJSon();
                itr4.Schedule80EEB.Schedule80EEBDtls = new List<MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                for (int row = 0; row <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; row++) {
                    var loan = new MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                    loan.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[row, 0].Value);
                    loan.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[row, 1].Text);
                    loan.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[row, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[row, 3].Text)) {
                        loan.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[row, 3].Text), "yyyy-MM-dd");
                    }
                    loan.TotalLoanAmt = JsonAmount(sprInt80EEB_Sheet1.Cells[row, 4].Value);
                    loan.LoanOutstndngAmt = JsonAmount(sprInt80EEB_Sheet1.Cells[row, 5].Value);
                    loan.Interest80EEB = JsonAmount(sprInt80EEB_Sheet1.Cells[row, 6].Value);
                    loan.VehicleRegNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[row, 7].Text);
                    itr4.Schedule80EEB.Schedule80EEBDtls.Add(loan);
                }
                itr4.Schedule80EEB.TotalInterest80EEB = JsonAmount(txtTot80EEB.Text);
            }

            // Schedule 80C
            if (Conversion.Val(txtTot80C.Text) > 0d) {
                itr4.Schedule80C = new MainJson.ITRJson.Schedule80CJSon();
                itr4.Schedule80C.Schedule80CDtls = new List<MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                for (int row = 0; row <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; row++) {
                    var investment = new MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                    investment.Amount = JsonAmount(spr80CDetails_Sheet1.Cells[row, 0].Value);
                    investment.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[row, 1].Text);
                    itr4.Schedule80C.Schedule80CDtls.Add(investment);
                }
                itr4.Schedule80C.TotalAmt = JsonAmount(txtTot80C.Text);
            }

            // House rent allowance
            if (!blnNewTaxRegime && !string.IsNullOrEmpty(sprHRACalculation_Sheet1.Cells[0, 1].Text)) {
                itr4.ScheduleEA10_13A = new MainJson.ITRJson.ScheduleEA10_13AJSon();
                itr4.ScheduleEA10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                itr4.ScheduleEA10_13A.ActlHRARecv = JsonAmount(sprHRACalculation_Sheet1.Cells[1, 1].Value);
                itr4.ScheduleEA10_13A.ActlRentPaid = JsonAmount(sprHRACalculation_Sheet1.Cells[2, 1].Value);
                itr4.ScheduleEA10_13A.DtlsSalUsSec171 = JsonAmount(sprHRACalculation_Sheet1.Cells[3, 1].Value);
                itr4.ScheduleEA10_13A.BasicSalary = JsonAmount(sprHRACalculation_Sheet1.Cells[4, 1].Value);
                itr4.ScheduleEA10_13A.DearnessAllwnc = JsonAmount(sprHRACalculation_Sheet1.Cells[5, 1].Value);
                itr4.ScheduleEA10_13A.ActlRentPaid10Per = JsonAmount(sprHRACalculation_Sheet1.Cells[6, 1].Value);
                itr4.ScheduleEA10_13A.Sal40Or50Per = JsonAmount(sprHRACalculation_Sheet1.Cells[7, 1].Value);
                itr4.ScheduleEA10_13A.EligbleExmpAllwncUs13A = JsonAmount(sprHRACalculation_Sheet1.Cells[8, 1].Value);
            }

            // Exempt income
            if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0) {
                itr4.TaxExmpIntIncDtls = new MainJson.ITRJson.TaxexmpintincdtlsJson();
                itr4.TaxExmpIntIncDtls.OthersInc = new MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson();
                itr4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = new List<MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.ExemptUs10Json>();
                for (int row = 0; row <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; row++) {
                    var exempt = new MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.ExemptUs10Json();
                    exempt.Category = Conversions.ToString(sprExemptIncome_Sheet1.Cells[row, 0].Value);
                    exempt.SubCategory = Conversions.ToString(sprExemptIncome_Sheet1.Cells[row, 1].Value);
                    exempt.OthAmount = JsonAmount(sprExemptIncome_Sheet1.Cells[row, 2].Value);
                    exempt.Description = Conversions.ToString(sprExemptIncome_Sheet1.Cells[row, 3].Value);
                    itr4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(exempt);
                }
                itr4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = JsonAmount(txtExemptOth.Text);
            }

            // Long-term capital gains under 112A
            if (Conversion.Val(txtCGSale.Text) > 0d | Conversion.Val(txtCGCost.Text) > 0d) {
                itr4.LTCG112A = new MainJson.ITRJson.LTCG112AJson();
                itr4.LTCG112A.TotSaleCnsdrn = JsonAmount(txtCGSale.Text);
                itr4.LTCG112A.TotCstAcqisn = JsonAmount(txtCGCost.Text);
                itr4.LTCG112A.LongCap112A = JsonAmount(txtLTCG112A.Text);
            }

            // Verification
            itr4.Verification = new MainJson.ITRJson.VerificationJson();
            itr4.Verification.Declaration = new MainJson.ITRJson.VerificationJson.DeclarationJson();
            itr4.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            itr4.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            itr4.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
            // Capacity is the text before the first dash. For example "S - Self" gives "S ", with
            // the trailing space kept. Text without a dash gives an empty string.
            if (cboCapacity.Text.Contains("-")) {
                itr4.Verification.Capacity = cboCapacity.Text.Split(new char[] { '-' })[0];
            } else {
                itr4.Verification.Capacity = "";
            }
            itr4.Verification.Place = txtFormPlace.Text.Trim();
            // The return preparer block exists only when an ID is typed. The ID is copied
            // untrimmed.
            if (!string.IsNullOrEmpty(txtTRPIDNo.Text)) {
                itr4.TaxReturnPreparer = new MainJson.ITRJson.TaxReturnPreparerJson();
                itr4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text;
                itr4.TaxReturnPreparer.NameOfTRP = Strings.Trim(txtNameOfTRP.Text);
                itr4.TaxReturnPreparer.ReImbFrmGov = JsonAmount(txtTRPAmount.Text);
            }

            // Schedule BP
            itr4.ScheduleBP = new MainJson.ITRJson.SchedulebpJson();
            var business = itr4.ScheduleBP;
            // Scratch variable reused for each name and description after dash removal.
            string businessText = "";
            // Nature-of-business rows go to the 44AD list only when 44AD income is above zero, and
            // only rows whose column 3 reads exactly "44AD". Column 0 is the code, column 1 the
            // name and column 2 the description.
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotal44AD.Text) > 0d) {
                business.NatOfBus44AD = new List<MainJson.ITRJson.SchedulebpJson.Natofbus44adJson>();
                for (int row = 0; row <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; row++) {
                    if (sprNatureOfBusiness_Sheet1.Cells[row, 3].Text == "44AD") {
                        var nature = new MainJson.ITRJson.SchedulebpJson.Natofbus44adJson();
                        // Every en dash in the name and description is removed, not replaced with
                        // a space. For example "Retail – Grocery" becomes "Retail  Grocery", with
                        // a double space.
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.NameOfBusiness = businessText;
                        nature.CodeAD = sprNatureOfBusiness_Sheet1.Cells[row, 0].Text;
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.Description = businessText;
                        business.NatOfBus44AD.Add(nature);
                    }
                }
            }
            // The 44AD figures are always written, even when no 44AD business rows were added.
            business.PersumptiveInc44AD = new MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson();
            business.PersumptiveInc44AD.GrsTotalTrnOver = JsonAmount(txtGTO44AD.Text);
            business.PersumptiveInc44AD.GrsTrnOverBank = JsonAmount(txtGTOaccount.Text);
            business.PersumptiveInc44AD.GrsTotalTrnOverInCash = JsonAmount(txtGTOCash.Text);
            business.PersumptiveInc44AD.GrsTrnOverAnyOthMode = JsonAmount(txtGTOother.Text);
            business.PersumptiveInc44AD.PersumptiveInc44AD6Per = JsonAmount(txtGTO6Per.Text);
            business.PersumptiveInc44AD.PersumptiveInc44AD8Per = JsonAmount(txtGTO8Per.Text);
            business.PersumptiveInc44AD.TotPersumptiveInc44AD = JsonAmount(txtTotal44AD.Text);
            // The 44ADA list is gated on gross receipts, unlike the 44AD list, which is gated on
            // income. It takes only rows marked "44ADA".
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtGTO44ADA.Text) > 0d) {
                business.NatOfBus44ADA = new List<MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson>();
                for (int row = 0; row <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; row++) {
                    if (sprNatureOfBusiness_Sheet1.Cells[row, 3].Text == "44ADA") {
                        var nature = new MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson();
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.NameOfBusiness = businessText;
                        nature.CodeADA = sprNatureOfBusiness_Sheet1.Cells[row, 0].Text;
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.Description = businessText;
                        business.NatOfBus44ADA.Add(nature);
                    }
                }
            }
            business.PersumptiveInc44ADA = new MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson();
            business.PersumptiveInc44ADA.GrsReceipt = JsonAmount(txtGTO44ADA.Text);
            business.PersumptiveInc44ADA.GrsTrnOverBank44ADA = JsonAmount(txtGTO44ADAaccount.Text);
            business.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA = JsonAmount(txtGTO44ADACash.Text);
            business.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA = JsonAmount(txtGTO44ADAOther.Text);
            business.PersumptiveInc44ADA.TotPersumptiveInc44ADA = JsonAmount(txt44ADA.Text);
            // The 44AE list is gated on the presumptive income from vehicles and takes rows marked
            // "44AE".
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtPIncFrmHVehicles.Text) > 0d) {
                business.NatOfBus44AE = new List<MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson>();
                for (int row = 0; row <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; row++) {
                    if (sprNatureOfBusiness_Sheet1.Cells[row, 3].Text == "44AE") {
                        var nature = new MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson();
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.NameOfBusiness = businessText;
                        nature.CodeAE = sprNatureOfBusiness_Sheet1.Cells[row, 0].Text;
                        businessText = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        nature.Description = businessText;
                        business.NatOfBus44AE.Add(nature);
                    }
                }
            }
            // Goods-carriage rows are copied whenever the sheet has rows. The tonnage, holding
            // period and income cells are converted to whole numbers.
            if (spr44AE_Sheet1.NonEmptyRowCount > 0) {
                business.GoodsDtlsUs44AE = new List<MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson>();
                for (int row = 0; row <= spr44AE_Sheet1.NonEmptyRowCount - 1; row++) {
                    var vehicle = new MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson();
                    vehicle.RegNumberGoodsCarriage = spr44AE_Sheet1.Cells[row, 0].Text;
                    vehicle.OwnedLeasedHiredFlag = Conversions.ToString(spr44AE_Sheet1.Cells[row, 1].Value);
                    vehicle.TonnageCapacity = JsonAmount(spr44AE_Sheet1.Cells[row, 2].Value);
                    vehicle.HoldingPeriod = JsonAmount(spr44AE_Sheet1.Cells[row, 3].Value);
                    vehicle.PresumptiveIncome = JsonAmount(spr44AE_Sheet1.Cells[row, 4].Value);
                    business.GoodsDtlsUs44AE.Add(vehicle);
                }
            }
            business.PersumptiveInc44AE = new MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson();
            business.PersumptiveInc44AE.TotPersumInc44AE = JsonAmount(txtPIncFrmHVehicles.Text);
            // Salary and interest paid to partners is written only for the status "Firm".
            if (cboStatus.Text == "Firm") {
                business.PersumptiveInc44AE.SalInterestByFirm = JsonAmount(txtSalaryInterestPaid.Text);
            }
            business.PersumptiveInc44AE.TotalPersumptiveInc = JsonAmount(txtTotal44AE.Text);
            business.PersumptiveInc44AE.IncChargeableUnderBus = JsonAmount(txtTotalBP.Text);
            // The GSTIN turnover list and its total are written only when the GST sheet has rows.
            if (sprGST_Sheet1.NonEmptyRowCount > 0) {
                business.TurnoverGrsRcptForGSTIN = new List<MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson>();
                for (int row = 0; row <= sprGST_Sheet1.NonEmptyRowCount - 1; row++) {
                    var gst = new MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson();
                    gst.GSTINNo = sprGST_Sheet1.Cells[row, 0].Text;
                    gst.AmtTurnGrossRcptGSTIN = JsonAmount(sprGST_Sheet1.Cells[row, 1].Value);
                    business.TurnoverGrsRcptForGSTIN.Add(gst);
                }
                business.TotalTurnoverGrsRcptGSTIN = JsonAmount(txtGSTTot.Text);
            }
            // Most balance-sheet items are added only when non-zero. Sundry creditors, total
            // capital and liabilities, inventories, sundry debtors, cash in hand and total assets
            // are always written, so they appear as 0 when blank.
            business.FinanclPartclrOfBusiness = new MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson();
            var financials = business.FinanclPartclrOfBusiness;
            if (Conversion.Val(txtFinPartner.Text) != 0d) {
                financials.PartnerMemberOwnCapital = JsonAmount(txtFinPartner.Text);
            }
            if (Conversion.Val(txtFinSecured.Text) != 0d) {
                financials.SecuredLoans = JsonAmount(txtFinSecured.Text);
            }
            if (Conversion.Val(txtFinUnsecured.Text) != 0d) {
                financials.UnSecuredLoans = JsonAmount(txtFinUnsecured.Text);
            }
            if (Conversion.Val(txtFinAdvance.Text) != 0d) {
                financials.Advances = JsonAmount(txtFinAdvance.Text);
            }
            financials.SundryCreditors = JsonAmount(txtFinSundryCre.Text);
            if (Conversion.Val(txtFinLia.Text) != 0d) {
                financials.OthrCurrLiab = JsonAmount(txtFinLia.Text);
            }
            financials.TotCapLiabilities = JsonAmount(txtFinTotCapi.Text);
            if (Conversion.Val(txtFinFixed.Text) != 0d) {
                financials.FixedAssets = JsonAmount(txtFinFixed.Text);
            }
            if (Conversion.Val(txtFinInvest.Text) != 0d) {
                financials.Investments = JsonAmount(txtFinInvest.Text);
            }
            financials.Inventories = JsonAmount(txtFinInventory.Text);
            financials.SundryDebtors = JsonAmount(txtFinDebtors.Text);
            if (Conversion.Val(txtFinBankBalance.Text) != 0d) {
                financials.BalWithBanks = JsonAmount(txtFinBankBalance.Text);
            }
            financials.CashInHand = JsonAmount(txtFinCash.Text);
            if (Conversion.Val(txtFinLoans.Text) != 0d) {
                financials.LoansAndAdvances = JsonAmount(txtFinLoans.Text);
            }
            if (Conversion.Val(txtFinOtherAsset.Text) != 0d) {
                financials.OtherAssets = JsonAmount(txtFinOtherAsset.Text);
            }
            financials.TotalAssets = JsonAmount(txtFinTotAsset.Text);

            // Tax payments
            if (sprTaxPayment_Sheet1.NonEmptyRowCount > 0) {
                itr4.ScheduleIT = new MainJson.ITRJson.ScheduleitJson();
                itr4.ScheduleIT.TaxPayment = new List<MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon>();
                for (int row = 0; row <= sprTaxPayment_Sheet1.NonEmptyRowCount - 1; row++) {
                    var payment = new MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon();
                    // The payment type from column 0 is included only when blnSaveReturn is set.
                    if (blnSaveReturn) {
                        payment.PaymentType = sprTaxPayment_Sheet1.Cells[row, 0].Text;
                    }
                    payment.BSRCode = sprTaxPayment_Sheet1.Cells[row, 1].Text;
                    if (Information.IsDate(sprTaxPayment_Sheet1.Cells[row, 2].Text)) {
                        payment.DateDep = Strings.Format(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[row, 2].Text), "yyyy-MM-dd");
                    }
                    // A blank challan serial is written as 0. Otherwise the cell text is parsed as
                    // a long.
                    payment.SrlNoOfChaln = Conversions.ToLong(string.IsNullOrEmpty(sprTaxPayment_Sheet1.Cells[row, 3].Text) ? (object)0 : sprTaxPayment_Sheet1.Cells[row, 3].Text);
                    payment.Amt = JsonAmount(sprTaxPayment_Sheet1.Cells[row, 4].Value);
                    itr4.ScheduleIT.TaxPayment.Add(payment);
                }
                itr4.ScheduleIT.TotalTaxPayments = JsonAmount(txtTotAdvTxAmt.Text);
            }

            // Tax collected at source
            if (sprTCS_Sheet1.NonEmptyRowCount > 0) {
                itr4.ScheduleTCS = new MainJson.ITRJson.ScheduletcsJson();
                itr4.ScheduleTCS.TCS = new List<MainJson.ITRJson.ScheduletcsJson.TCSJson>();
                for (int row = 0; row <= sprTCS_Sheet1.NonEmptyRowCount - 1; row++) {
                    var tcs = new MainJson.ITRJson.ScheduletcsJson.TCSJson();
                    tcs.EmployerOrDeductorOrCollectDetl = new MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    tcs.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[row, 0].Text;
                    tcs.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[row, 1].Text;
                    tcs.Amtfrom26AS = JsonAmount(sprTCS_Sheet1.Cells[row, 2].Value);
                    tcs.TotalTCS = JsonAmount(sprTCS_Sheet1.Cells[row, 3].Value);
                    tcs.AmtTCSClaimedThisYear = JsonAmount(sprTCS_Sheet1.Cells[row, 4].Value);
                    itr4.ScheduleTCS.TCS.Add(tcs);
                }
                itr4.ScheduleTCS.TotalSchTCS = JsonAmount(txtTCSTotAmtClaimed.Text);
            }

            // Tax deducted at source on salary
            if (sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0) {
                itr4.TDSonSalaries = new MainJson.ITRJson.TdsonsalariesJson();
                itr4.TDSonSalaries.TDSonSalary = new List<MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson>();
                for (int row = 0; row <= sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1; row++) {
                    var tds = new MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson();
                    tds.EmployerOrDeductorOrCollectDetl = new MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    tds.EmployerOrDeductorOrCollectDetl.TAN = sprTDSOnSalary_Sheet1.Cells[row, 0].Text;
                    tds.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDSOnSalary_Sheet1.Cells[row, 1].Text;
                    tds.IncChrgSal = JsonAmount(sprTDSOnSalary_Sheet1.Cells[row, 2].Value);
                    tds.TotalTDSSal = JsonAmount(sprTDSOnSalary_Sheet1.Cells[row, 3].Value);
                    itr4.TDSonSalaries.TDSonSalary.Add(tds);
                }
                itr4.TDSonSalaries.TotalTDSonSalaries = JsonAmount(txtTotTaxDeductedFrmSal.Text);
            }

            // Tax deducted at source on other income
            if (sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0) {
                itr4.TDSonOthThanSals = new MainJson.ITRJson.TdsonoththansalsJson();
                itr4.TDSonOthThanSals.TDSonOthThanSalDtls = new List<MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson>();
                for (int row = 0; row <= sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1; row++) {
                    var tds = new MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson();
                    tds.TANOfDeductor = sprTDSOnOthThanSal_Sheet1.Cells[row, 0].Text;
                    // The brought-forward year and amount are added only when the brought-forward
                    // amount in column 2 is non-zero. Otherwise both stay unset.
                    if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[row, 2].Value) != 0d) {
                        tds.DeductedYr = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[row, 1].Value);
                        tds.BroughtFwdTDSAmt = JsonAmount(sprTDSOnOthThanSal_Sheet1.Cells[row, 2].Value);
                    }
                    tds.TDSDeducted = JsonAmount(sprTDSOnOthThanSal_Sheet1.Cells[row, 3].Value);
                    tds.TDSClaimed = JsonAmount(sprTDSOnOthThanSal_Sheet1.Cells[row, 4].Value);
                    tds.GrossAmount = JsonAmount(sprTDSOnOthThanSal_Sheet1.Cells[row, 5].Value);
                    tds.HeadOfIncome = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[row, 6].Value);
                    tds.TDSCreditCarriedFwd = JsonAmount(sprTDSOnOthThanSal_Sheet1.Cells[row, 7].Value);
                    tds.TDSSection = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[row, 8].Value);
                    itr4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(tds);
                }
                itr4.TDSonOthThanSals.TotalTDSonOthThanSals = JsonAmount(txtTotAmtClaimed.Text);
            }

            // Tax deducted at source on rent (26QC)
            if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0) {
                itr4.ScheduleTDS3Dtls = new MainJson.ITRJson.Scheduletds3dtlsJson();
                itr4.ScheduleTDS3Dtls.TDS3Details = new List<MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson>();
                for (int row = 0; row <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; row++) {
                    var tds = new MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson();
                    tds.PANofTenant = sprTDS26QC_Sheet1.Cells[row, 0].Text;
                    if (!string.IsNullOrEmpty(sprTDS26QC_Sheet1.Cells[row, 1].Text)) {
                        tds.AadhaarofTenant = TPITRMod1.TrimSpaces(sprTDS26QC_Sheet1.Cells[row, 1].Text);
                    }
                    if (Conversion.Val(sprTDS26QC_Sheet1.Cells[row, 3].Value) != 0d) {
                        tds.DeductedYr = Conversions.ToString(sprTDS26QC_Sheet1.Cells[row, 2].Value);
                        tds.BroughtFwdTDSAmt = JsonAmount(sprTDS26QC_Sheet1.Cells[row, 3].Value);
                    }
                    tds.TDSDeducted = JsonAmount(sprTDS26QC_Sheet1.Cells[row, 4].Value);
                    tds.TDSClaimed = JsonAmount(sprTDS26QC_Sheet1.Cells[row, 5].Value);
                    tds.GrossAmount = JsonAmount(sprTDS26QC_Sheet1.Cells[row, 6].Value);
                    tds.HeadOfIncome = Conversions.ToString(sprTDS26QC_Sheet1.Cells[row, 7].Value);
                    tds.TDSCreditCarriedFwd = JsonAmount(sprTDS26QC_Sheet1.Cells[row, 8].Value);
                    tds.TDSSection = Conversions.ToString(sprTDS26QC_Sheet1.Cells[row, 9].Value);
                    itr4.ScheduleTDS3Dtls.TDS3Details.Add(tds);
                }
                itr4.ScheduleTDS3Dtls.TotalTDS3Details = JsonAmount(txtTDS26QC.Text);
            }

            // Serializes the whole tree with the default JsonConvert settings. Every section left
            // unassigned above is serialized as it stands in the object tree.
            string jsonText = Newtonsoft.Json.JsonConvert.SerializeObject(root);
            // WriteAllText replaces any existing file at streRF, writing UTF-8 without a byte
            // order mark.
            System.IO.File.WriteAllText(streRF, jsonText);
            // On the generate path, the written file is passed to TPITRMod1.ConvertJSONToString by
            // path with the argument 4, and the method returns null. On the save path, nothing
            // further is done and the string "True" is returned.
            if (!blnSaveReturn) {
                TPITRMod1.ConvertJSONToString(streRF, 4);
                blnSaveReturn = false;
            } else {
                result = Conversions.ToString(true);
            }
            return result;
        }
    }
}
