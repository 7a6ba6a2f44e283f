using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		private void ImportPartA_GEN1(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
		{
			BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson heldUnlistedEqShrPrYrDtlsJson;

			txtOrgName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
			txtOldName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
			txtPAN.Text = ITR5.PartA_GEN1.OrgFirmInfo.PAN;
			txtLLPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.LLPINissuedByMCA;
			txtAddress1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
			txtAddress2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
			txtAddress3.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
			txtAddress4.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
			txtCity.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
			cboState.Text = TPITRMod1.DecodeState(ITR5.PartA_GEN1.OrgFirmInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
			txtPIN.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.PinCode);
			txtZipCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
			if (!Information.IsNothing(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone))
			{
				txtSTDCode.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
			}

			txtCountryCodeMobileNo1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
			txtMobileNo1.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
			txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
			txtMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
			txtEmail1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
			txtEmail2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
			if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
			}
			if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
			{
				mskDateofBusCommencement.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement), "dd/MM/yyyy");
			}

			if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "1", false) == 0)
			{
				cboStatus.Text = "Firm";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "2", false) == 0)
			{
				cboStatus.Text = "Local authority";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "14", false) == 0)
			{
				cboStatus.Text = "AOP/BOI";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "9", false) == 0)
			{
				cboStatus.Text = "Artificial juridical person";
			}

			string argexpr = ITR5.PartA_GEN1.OrgFirmInfo.SubStatus;
			if (Operators.CompareString(argexpr, 4.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Cooperative Society";
			}
			else if (Operators.CompareString(argexpr, 5.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Limited Liability Partnership";
			}
			else if (Operators.CompareString(argexpr, 8.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Any Other AOP/BOI";
			}
			else if (Operators.CompareString(argexpr, 10.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Partnership Firm";
			}
			else if (Operators.CompareString(argexpr, 11.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
			}
			else if (Operators.CompareString(argexpr, 12.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Estate of the deseased";
			}
			else if (Operators.CompareString(argexpr, 13.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
			}
			else if (Operators.CompareString(argexpr, 15.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Cooperative Bank - Primary Agricultural Credit Society";
			}
			else if (Operators.CompareString(argexpr, 16.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Cooperative Bank - Primary Co-operative Agricultural and Rural Development bank";
			}
			else if (Operators.CompareString(argexpr, 17.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
			}
			else if (Operators.CompareString(argexpr, 18.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Estate of the insolvent";
			}
			else if (Operators.CompareString(argexpr, 19.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Other AJP";
			}
			else if (Operators.CompareString(argexpr, 20.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Business Trust";
			}
			else if (Operators.CompareString(argexpr, 21.ToString(), false) == 0)
			{
				cboSubStatus.Text = "Investment Fund";
			}

			int cnt = default;
			for (cnt = 0; cnt <= cboReturnCode.Items.Count - 1; cnt += 1)
			{
				if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[cnt].ToString().Substring(0, 2))))
				{
					cboReturnCode.Text = cboReturnCode.Items[cnt].ToString();
				}
			}

			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NewTaxRegime, "Y", false) == 0)
			{
				cboNewTaxRegimeAY2122.Text = "Yes";
				cboNewTaxRegime.Text = "Yes";
				cboSection115BADAY.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Section115BADAY;
				if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
				{
					txtForm10IEAckNo1.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
					{
						mskForm10IEDate1.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
					}
				}
			}
			else
			{
				cboNewTaxRegimeAY2122.Text = "No";
				cboNewTaxRegime.Text = "No";
			}
			int argexpr1 = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptingNewTaxRegime;
			if (argexpr1 == 1)
			{
				rdoOptNow.Checked = true;
				cboNewTaxRegime.Text = "Yes";
			}
			else if (argexpr1 == 2)
			{
				rdoNotOpt.Checked = true;
				cboNewTaxRegime.Text = "No";
			}
			else
			{
				if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
				{
					cboNewTaxRegime.Text = "Yes";
				}
			}

			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate))
			{
				cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
			}

			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ifMSME, "Y", false) == 0)
			{
				cboWhetherMSME.Text = "Yes";
			}
			else
			{
				cboWhetherMSME.Text = "No";
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006))
			{
				txtMSMERegNo.Text = ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.LEIDtls))
			{
				txtLEINumber.Text = ITR5.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
				{
					cboOutNewTax.Text = "Yes-within the due date";
					cboNewTaxRegime.Text = "No";
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "B", false) == 0)
				{
					cboOutNewTax.Text = "Yes-but beyond the due date";
					cboNewTaxRegime.Text = "No";
				}
				else
				{
					ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = "N";
					cboOutNewTax.Text = "No";
					cboNewTaxRegime.Text = "Yes";
				}
			}
			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate))
			{
				mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo))
			{
				txtForm10IEAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo);
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAE))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAE, "Y", false) == 0)
				{
					cboNewtax115BAE.Text = "Yes";
					cboNewTaxRegime.Text = "Yes";
				}
				else
				{
					cboNewtax115BAE.Text = "No";
					cboNewTaxRegime.Text = "No";
				}
			}
			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate))
			{
				mskForm10IFADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate), "yyyy-MM-dd");
			}

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo))
			{
				txtForm10IFAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo);
			}

			txtNoticeNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeNo;
			if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "No", false) == 0)
			{
				if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
				{
					txtForm10IEAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
					{
						mskForm10IEDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
					}
				}
			}
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate), "dd/MM/yyyy");
			}

			cboBusinessTrustFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.BusinessTrustFlag, "Y", false) == 0, "Yes", "No"));
			cboSec115UB.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InvstmntFundRefrdSec115UB, "Y", false) == 0, "Yes", "No"));
			txtReceiptNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReceiptNo);

			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}

			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
			{
				cboSEP.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
			{
				cboSEP.Text = "No";
			}
			else
			{
				cboSEP.Text = "Not Applicable";
			}

			txtAggrPaymentTrans.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.AggrPaymentTransac);
			txtNumberOfUsers.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.NumberOfUsers);

			string argexpr2 = ITR5.PartA_GEN1.FilingStatus.ResidentialStatus;
			string rt = Operators.CompareString(argexpr2, "RES", false) == 0 ? "Resident" : Operators.CompareString(argexpr2, "NRI", false) == 0 ? "Non-Resident" : "Resident";
			cboResStatus.Text = rt;

			cboForeignExchangeFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0, "Yes", "No"));
			cboStartUpDPIITFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.StartUpDPIITFlag, "Y", false) == 0, "Yes", "No"));
			txtRecgnNumAllottedByDPIIT.Text = ITR5.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;

			cboInterMinisterialCertFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InterMinisterialCertFlag, "Y", false) == 0, "Yes", "No"));
			txtCertificationNumber.Text = ITR5.PartA_GEN1.FilingStatus.CertificationNumber;
			if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0)
			{

				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NRI_PE, "Y", false) == 0)
				{
					cboNRIPE.Text = "Yes";
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NRI_PE, "N", false) == 0)
				{
					cboNRIPE.Text = "NO";
				}
			}

			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
			{
				cboFPI.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag, "N", false) == 0)
			{
				cboFPI.Text = "No";
			}

			txtSEBIRegNo.Text = ITR5.PartA_GEN1.FilingStatus.SebiRegnNo;

			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
			{
				cboAsseseeRepFlg.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg, "N", false) == 0)
			{
				cboAsseseeRepFlg.Text = "No";
			}
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.AssesseeRep))
			{
				txtReprName.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "A", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "C", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "G", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 2;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "T", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 3;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "M", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 4;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "R", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 5;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "O", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 6;
				}

				txtReprAddress.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
				mskReprPAN.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
				txtReprAadhar.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
			}
			i = 0;

			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
			{
				foreach (var currentHeldUnlistedEqShrPrYrDtlsJson in ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					heldUnlistedEqShrPrYrDtlsJson = currentHeldUnlistedEqShrPrYrDtlsJson;
					if (i >= sprUnlisted_Sheet1.RowCount - 1)
					{
						var argsprUnlisted_Sheet = sprUnlisted_Sheet1;
						argsprUnlisted_Sheet.RowCount = argsprUnlisted_Sheet.RowCount + 1;
					}

					{
						sprUnlisted_Sheet1.Cells[i, 0].Text = heldUnlistedEqShrPrYrDtlsJson.NameOfCompany;
						sprUnlisted_Sheet1.Cells[i, 1].Value = heldUnlistedEqShrPrYrDtlsJson.CompanyType;
						sprUnlisted_Sheet1.Cells[i, 2].Text = heldUnlistedEqShrPrYrDtlsJson.PAN;
						sprUnlisted_Sheet1.Cells[i, 3].Value = heldUnlistedEqShrPrYrDtlsJson.OpngBalNumberOfShares;
						sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.OpngBalCostOfAcquisition);
						sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.ShrAcqDurYrNumberOfShares);
						if (!Information.IsNothing(heldUnlistedEqShrPrYrDtlsJson.DateOfSubscrPurchase))
						{
							sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(heldUnlistedEqShrPrYrDtlsJson.DateOfSubscrPurchase), "dd/MM/yyyy");
						}
						sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.FaceValuePerShare);
						sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.IssuePricePerShare);
						sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.PurchasePricePerShare);
						sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.ShrTrnfNumberOfShares);
						sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.ShrTrnfSaleConsideration);
						sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.ClsngBalNumberOfShares);
						sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(heldUnlistedEqShrPrYrDtlsJson.ClsngBalCostOfAcquisition);
						i += 1;
					}
				}
			}
		}
	}
}
