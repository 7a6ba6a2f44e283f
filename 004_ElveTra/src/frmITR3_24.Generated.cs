/*
 * Fills the form's general-information controls from an ITR3 return object: personal details and
 * address, filing status, residency, representative, directorship and unlisted-share data. Data
 * moves one way only, from the object into text boxes, combo boxes, masked date boxes and three
 * spreadsheet grids. Coded values become the combo boxes' display text or list indexes, and dates
 * are reformatted to dd/MM/yyyy. TPITRMod1 helpers turn state and country codes into names. The
 * form-level field i is the shared row counter for every grid loop. TPITRMod1.dblExemptionSlab and
 * Connect.CheckSeniorCitizen depend on the status, date of birth and residency set earlier in the
 * same call, so those controls must be filled first.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Copies the Part A general section of ITR3 into the form in one pass. Many guarded
        /// controls are left untouched, not cleared, when their source is null or zero, so what the
        /// form already showed survives. ITR3 is only read here, even though it is passed by ref.
        /// </summary>
        public void ImportPartA_GEN1(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Enumerators are declared up front so each finally block can dispose the one its loop
            // used.
            List<BriteRex.API21.ITR3_24MainJson.ITRJSon.FilingstatusJSon.clauseiv7provisio139iTypeJson>.Enumerator enumerator = default;
            BriteRex.API21.ITR3_24MainJson.ITRJSon.FilingstatusJSon.clauseiv7provisio139iTypeJson clauseiv7provisio139iTypeJson;
            List<BriteRex.API21.ITR3_24MainJson.ITRJSon.JurisdictionresprevyrdtlsJSon>.Enumerator jurisdictionEnumerator = default;
            List<BriteRex.API21.ITR3_24MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon>.Enumerator directorEnumerator = default;
            List<BriteRex.API21.ITR3_24MainJson.ITRJSon.HeldunlistedeqshrpryrdtlJSon>.Enumerator unlistedEnumerator = default;
            // Name, PAN and address strings are assigned without checks, so a null value simply
            // leaves the text box empty.
            txtFirstName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR3.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = ITR3.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            // DecodeState and GetCountryName convert the stored codes into the display names the
            // combo boxes expect; each result is set as Text, not as a selected index.
            cboState.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCode);
            // PinCode is converted only when present; with no PIN, txtPIN keeps its previous text.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode))
            {
                txtPIN.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode);
            }
            txtZipCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ZipCode;
            // Phone holds both the STD code and the number, so it is null-checked before either
            // member is read; a missing Phone leaves both boxes unchanged.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.Phone))
            {
                txtPhoneNo.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddress;
            txtEmail2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddressSec;
            // DOB is reformatted to dd/MM/yyyy for the masked box. Only null is screened out, so a
            // value that is present but unparsable makes Conversions.ToDate throw.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.DOB))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
            }

            // Residential status must be set before the status block below, because
            // CheckSeniorCitizen reads cboResStatus.Text. RES, NRI and NOR map to their display
            // text; any other code, null included, shows Resident.
            switch (ITR3.PartA_GEN1.FilingStatus.ResidentialStatus)
            {
                case "RES":
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
                case "NRI":
                    {
                        cboResStatus.Text = "Non-Resident";
                        break;
                    }
                case "NOR":
                    {
                        cboResStatus.Text = "R-NOR";
                        break;
                    }
                default:
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
            }

            if (ITR3.PartA_GEN1.PersonalInfo.Status == "I")
            {
                cboStatus.Text = "Individual";
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }
            else
            {
                cboStatus.Text = "HUF";
                TPITRMod1.dblExemptionSlab = 250000d;
            }

            // Conversion.Val reads the leading number of the string, so an empty, all-zero or
            // non-numeric value gives 0 and leaves the Aadhaar box unchanged; for example "0000"
            // gives 0 and is skipped.
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo) > 0.0)
            {
                txtAadharNo.Text = ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo;
            }

            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId) > 0.0)
            {
                txtAadharId.Text = ITR3.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId;
            }

            // Same handling as DOB: null is skipped, and anything else must parse as a date.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement))
            {
                mskDOBC.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // ReturnFileSec is converted to a number and mapped onto cboReturnCode's list order.
            // 11 to 14 give indexes 0 to 3, and 16 to 20 give 4 to 8, so 17 selects index 5. Codes
            // outside this set, such as 15, leave the selection as it was.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec))
            {
                long returnSection = Conversions.ToLong(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec);
                switch (returnSection)
                {
                    case 11:
                        {
                            cboReturnCode.SelectedIndex = 0;
                            break;
                        }
                    case 12:
                        {
                            cboReturnCode.SelectedIndex = 1;
                            break;
                        }
                    case 13:
                        {
                            cboReturnCode.SelectedIndex = 2;
                            break;
                        }
                    case 14:
                        {
                            cboReturnCode.SelectedIndex = 3;
                            break;
                        }
                    case 16:
                        {
                            cboReturnCode.SelectedIndex = 4;
                            break;
                        }
                    case 17:
                        {
                            cboReturnCode.SelectedIndex = 5;
                            break;
                        }
                    case 18:
                        {
                            cboReturnCode.SelectedIndex = 6;
                            break;
                        }
                    case 19:
                        {
                            cboReturnCode.SelectedIndex = 7;
                            break;
                        }
                    case 20:
                        {
                            cboReturnCode.SelectedIndex = 8;
                            break;
                        }
                }
            }

            // OptOutNewTaxRegime drives two combo boxes together. Y gives 1 and 1. B gives 2 on
            // cboOutNewTax and 1 on cboNewTaxRegime. Any other non-null value gives 0 and 0. A
            // null value changes neither box.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 1;
                    cboNewTaxRegime.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "B", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 2;
                    cboNewTaxRegime.SelectedIndex = 1;
                }
                else
                {
                    cboOutNewTax.SelectedIndex = 0;
                    cboNewTaxRegime.SelectedIndex = 0;
                }
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
            {
                mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
            }

            // An acknowledgement number whose Val is 0, such as an empty string or "0", is shown
            // as empty text. Interaction.IIf evaluates both branches before choosing, which does
            // no harm here since both are plain values.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo))
            {
                txtForm10IEAAckNo.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo) == 0.0, "", ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo));
            }

            // LEI details are optional. The date is copied only if IsDate accepts it, and the
            // number only if it is non-empty.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.LEIDtls))
            {
                if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }

                // Operators.CompareString treats null as an empty string, so a null LEINumber is
                // also skipped.
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }

            // The due date uses IsDate rather than a null check, so an unparsable value is skipped
            // instead of throwing.
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // Each of these flags shows Yes only for exactly "Y". The comparison is
            // case-sensitive, because its text-compare argument is false. Any other value, null
            // included, shows No. The amount boxes are filled whatever their flag says.
            cboSevenProvo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.SeventhProvisio139, "Y", false) == 0, "Yes", "No"));
            cboDiposited1Crore.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtDiposited1Crore.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
            cboTravelExpenses.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0, "Yes", "No"));
            txtTravelExpenses.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
            cboElectric.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtElectric.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "Yes";
            }
            else
            {
                cboclauseiv7provisio139i.Text = "No";
            }

            // Fills the clause iv grid starting at row 0, after resetting the shared row counter
            // i.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls))
            {
                i = 0;
                try
                {
                    enumerator = ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        clauseiv7provisio139iTypeJson = enumerator.Current;
                        // The grid grows so that one empty row always stays below the last filled
                        // one. Example: with RowCount 3 and three entries, rows 0 and 1 fit. At i
                        // = 2 the test 2 >= 2 adds a fourth row, and row 3 remains blank. Rows
                        // beyond the list's length keep their old contents, since nothing clears
                        // them.
                        if (i >= checked(sprclauseiv7provisio139iType_Sheet1.RowCount - 1))
                        {
                            sprclauseiv7provisio139iType_Sheet1.RowCount = checked(sprclauseiv7provisio139iType_Sheet1.RowCount + 1);
                        }

                        // The nature goes in as a cell Value, while the amount is written as text.
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = clauseiv7provisio139iTypeJson.clauseiv7provisio139iNature;
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(clauseiv7provisio139iTypeJson.clauseiv7provisio139iAmount);
                        i = checked(i + 1);
                    }
                }
                finally
                {
                    enumerator.Dispose();
                }
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.NoticeNo))
            {
                txtNoticeNumber.Text = ITR3.PartA_GEN1.FilingStatus.NoticeNo;
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.NoticeDate))
            {
                // The raw notice date is placed in the box and then overwritten with its
                // dd/MM/yyyy form, so on success only the formatted text remains.
                mskNoticeDate.Text = ITR3.PartA_GEN1.FilingStatus.NoticeDate;
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }

            // Unlike most fields, the receipt number and original filing date are cleared when
            // absent. A Val of 0, or a string IsDate rejects, gives empty text, which removes any
            // value the form held before.
            if (Conversion.Val(ITR3.PartA_GEN1.FilingStatus.ReceiptNo) > 0.0)
            {
                txtReceiptNo.Text = ITR3.PartA_GEN1.FilingStatus.ReceiptNo;
            }
            else
            {
                txtReceiptNo.Text = "";
            }

            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            else
            {
                mskRetDate.Text = "";
            }

            // Uses the same code-to-text mapping as the earlier residential switch, so a given
            // code produces the same text again.
            switch (ITR3.PartA_GEN1.FilingStatus.ResidentialStatus)
            {
                case "RES":
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
                case "NRI":
                    {
                        cboResStatus.Text = "Non-Resident";
                        break;
                    }
                case "NOR":
                    {
                        cboResStatus.Text = "R-NOR";
                        break;
                    }
                default:
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
            }

            // ConditionsResStatus codes fold into two entries: 1, 3 and 5 select index 0, while 2
            // and 4 select index 1. Any other value, null included, leaves cboSubResident
            // unchanged.
            switch (ITR3.PartA_GEN1.FilingStatus.ConditionsResStatus)
            {
                case "1":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }
                case "2":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }
                case "3":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }
                case "4":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }
                case "5":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }
            }

            // The Yes/No flags below follow the same rule as above: only an exact "Y" gives Yes.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0)
            {
                cboBenefitUs115HFlg.Text = "Yes";
            }
            else
            {
                cboBenefitUs115HFlg.Text = "No";
            }

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y", false) == 0)
            {
                cboSch5A.Text = "Yes";
            }
            else
            {
                cboSch5A.Text = "No";
            }

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
            {
                cboRep.Text = "Yes";
            }
            else
            {
                cboRep.Text = "No";
            }

            // Representative details are copied whenever the AssesseeRep object exists,
            // independent of the AsseseeRepFlg shown just above. Capacity codes L, M, G and O
            // select indexes 0 to 3; any other code keeps the current selection.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.AssesseeRep))
            {
                txtReprName.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                switch (ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity)
                {
                    case "L":
                        {
                            cboRepCapacity.SelectedIndex = 0;
                            break;
                        }
                    case "M":
                        {
                            cboRepCapacity.SelectedIndex = 1;
                            break;
                        }
                    case "G":
                        {
                            cboRepCapacity.SelectedIndex = 2;
                            break;
                        }
                    case "O":
                        {
                            cboRepCapacity.SelectedIndex = 3;
                            break;
                        }
                }

                txtReprAddress.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                txtReprAadhar.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
            }

            // Each jurisdiction entry overwrites the same two controls, so after the loop they
            // hold the last entry in the list. The combo text is the country name, a hyphen, then
            // the raw code.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr))
            {
                try
                {
                    jurisdictionEnumerator = ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.GetEnumerator();
                    while (jurisdictionEnumerator.MoveNext())
                    {
                        BriteRex.API21.ITR3_24MainJson.ITRJSon.JurisdictionresprevyrdtlsJSon jurisdiction = jurisdictionEnumerator.Current;
                        cboNonResJuri.Text = TPITRMod1.GetCountryName(jurisdiction.JurisdictionResidence) + "-" + jurisdiction.JurisdictionResidence;
                        txtNonResTIN.Text = jurisdiction.TIN;
                    }
                }
                finally
                {
                    jurisdictionEnumerator.Dispose();
                }
            }

            // The stay periods are copied as text; txtNonResTIN2 receives TotalPrStayIndia4PrecYr.
            txtNonResPeriod.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriPEinIndia, "Y", false) == 0)
            {
                cboPEIndiaYes.Text = "Yes";
            }
            else
            {
                cboPEIndiaYes.Text = "No";
            }

            // SEP has three outcomes: Y gives Yes, N gives No, and anything else, null included,
            // gives Not Applicable.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
            {
                cboSEP.Text = "Yes";
            }
            else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
            {
                cboSEP.Text = "No";
            }
            else
            {
                cboSEP.Text = "Not Applicable";
            }

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0)
            {
                cboForeignExchangeFlag.Text = "Yes";
            }
            else
            {
                cboForeignExchangeFlag.Text = "No";
            }

            // The SEBI registration number is copied only when the flag is Y; otherwise
            // txtsebiRegnNo keeps whatever it held.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
            {
                cboFiiFpiFlag.Text = "Yes";
                txtsebiRegnNo.Text = ITR3.PartA_GEN1.FilingStatus.SebiRegnNo;
            }
            else
            {
                cboFiiFpiFlag.Text = "No";
            }

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            cboDirector.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));
            // i is reset before the null check, so it is 0 after this block even when there are no
            // directorships.
            i = 0;
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                try
                {
                    directorEnumerator = ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.GetEnumerator();
                    while (directorEnumerator.MoveNext())
                    {
                        BriteRex.API21.ITR3_24MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon director = directorEnumerator.Current;
                        // Same growth rule as the clause iv grid, which keeps one blank row under
                        // the data.
                        if (i >= checked(sprDirector_Sheet1.RowCount - 1))
                        {
                            sprDirector_Sheet1.RowCount = checked(sprDirector_Sheet1.RowCount + 1);
                        }

                        // Columns 0 to 4 take the company name, type, PAN, share type and DIN as
                        // cell values.
                        sprDirector_Sheet1.Cells[i, 0].Value = director.NameOfCompany;
                        sprDirector_Sheet1.Cells[i, 1].Value = director.CompanyType;
                        sprDirector_Sheet1.Cells[i, 2].Value = director.PAN;
                        sprDirector_Sheet1.Cells[i, 3].Value = director.SharesTypes;
                        sprDirector_Sheet1.Cells[i, 4].Value = director.DIN;
                        i = checked(i + 1);
                    }
                }
                finally
                {
                    directorEnumerator.Dispose();
                }
            }

            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            // Resets the shared counter so the unlisted-shares grid also starts at row 0.
            i = 0;
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                try
                {
                    unlistedEnumerator = ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.GetEnumerator();
                    while (unlistedEnumerator.MoveNext())
                    {
                        BriteRex.API21.ITR3_24MainJson.ITRJSon.HeldunlistedeqshrpryrdtlJSon holding = unlistedEnumerator.Current;
                        // Same one-spare-row growth rule as the other two grids.
                        if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
                        {
                            sprUnlisted_Sheet1.RowCount = checked(sprUnlisted_Sheet1.RowCount + 1);
                        }

                        // Columns 0 to 13 hold company details, then the opening balance,
                        // acquisitions during the year with date and prices, transfers, and the
                        // closing balance. The name and PAN go in as text, the company type and
                        // opening share count as values, and the remaining figures through
                        // Conversions.ToString.
                        sprUnlisted_Sheet1.Cells[i, 0].Text = holding.NameOfCompany;
                        sprUnlisted_Sheet1.Cells[i, 1].Value = holding.CompanyType;
                        sprUnlisted_Sheet1.Cells[i, 2].Text = holding.PAN;
                        sprUnlisted_Sheet1.Cells[i, 3].Value = holding.OpngBalNumberOfShares;
                        sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(holding.OpngBalCostOfAcquisition);
                        sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(holding.ShrAcqDurYrNumberOfShares);
                        // A missing purchase date leaves column 6 as it was; a date that is
                        // present must parse, or ToDate throws.
                        if (!Information.IsNothing(holding.DateOfSubscrPurchase))
                        {
                            sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(holding.DateOfSubscrPurchase), "dd/MM/yyyy");
                        }

                        sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(holding.FaceValuePerShare);
                        sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(holding.IssuePricePerShare);
                        sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(holding.PurchasePricePerShare);
                        sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(holding.ShrTrnfNumberOfShares);
                        sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(holding.ShrTrnfSaleConsideration);
                        sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(holding.ClsngBalNumberOfShares);
                        sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(holding.ClsngBalCostOfAcquisition);
                        i = checked(i + 1);
                    }
                }
                finally
                {
                    unlistedEnumerator.Dispose();
                }
            }
        }
    }
}
