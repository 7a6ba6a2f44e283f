using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		private void ImportPartA_GEN2(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			checked
			{
				if (ITR6.PartA_GEN2For6.LiableSec44AAflg == "Y")
				{
					cboSec44AAYesNo.Text = "Yes";
				}
				else
				{
					cboSec44AAYesNo.Text = "No";
				}
				if (ITR6.PartA_GEN2For6.IncDclrdUs == "Y")
				{
					cboIncDclrdUs.Text = "Yes";
				}
				else
				{
					cboIncDclrdUs.Text = "No";
				}
				if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "Y")
				{
					cboTotalSalesExcOneCr.SelectedIndex = 0;
					if (ITR6.PartA_GEN2For6.AgrOFAllAmtsRcvd == "Y")
					{
						cboAgrOFAllAmtsRcvd.Text = "Yes";
					}
					else
					{
						cboAgrOFAllAmtsRcvd.Text = "No";
					}
					if (ITR6.PartA_GEN2For6.AgrOFAllPayMade == "Y")
					{
						cboAgrOFAllPayMade.Text = "Yes";
					}
					else
					{
						cboAgrOFAllPayMade.Text = "No";
					}
				}
				else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "N")
				{
					cboTotalSalesExcOneCr.SelectedIndex = 1;
				}
				else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "M")
				{
					cboTotalSalesExcOneCr.SelectedIndex = 2;
				}
				else
				{
					cboTotalSalesExcOneCr.SelectedIndex = 1;
				}
				if (ITR6.PartA_GEN2For6.LiableSec44ABflg == "Y")
				{
					cboSec44ABabYesNo.Text = "Yes";
				}
				else
				{
					cboSec44ABabYesNo.Text = "No";
				}
				if (ITR6.PartA_GEN2For6.AuditedByAccountantFlg == "Y")
				{
					cboAccountant.Text = "Yes";
				}
				else
				{
					cboAccountant.Text = "No";
				}
				if (ITR6.PartA_GEN2For6.AuditInfo != null)
				{
					if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate))
					{
                        mskFurnishingDate.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
					}
					txtAuditorName.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorName;
					txtAuditorMembershipNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorMemNo;
					txtAuditFirmRegNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmRegNo;
					txtAuditorNameProprietorshipFirm.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmName;
					mskAuditorPAN.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmPAN;
					txtAudFrmAadhaar.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmAadhaar;
					if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate))
					{
						mskDateofAuditReport1.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate).ToString("dd/MM/yyyy");
					}
					txtAuditReportAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditInfo.AckNum44AB);
					txtAuditReportUDIN.Text = ITR6.PartA_GEN2For6.AuditInfo.UDIN;
				}
				if (ITR6.PartA_GEN2For6.LiableSec92Eflg != null)
				{
					chk92E.Checked = ITR6.PartA_GEN2For6.LiableSec92Eflg == "Y";
				}
				if (ITR6.PartA_GEN2For6.AuditDetails92E != null)
				{
					if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit))
					{
						msk92E.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit), "dd-MM-yyyy");
					}
					txt92EAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditDetails92E.AckNum92E);
				}
				chkAccountAuditFlag.Checked = ITR6.PartA_GEN2For6.AccountAuditFlag == "Y";
				i = 0;
				List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditDetailsJSon>.Enumerator enumerator = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditDetailsJSon>.Enumerator);
				if (ITR6.PartA_GEN2For6.AuditDetails != null)
				{
					try
					{
						enumerator = ITR6.PartA_GEN2For6.AuditDetails.GetEnumerator();
						while (enumerator.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditDetailsJSon current = enumerator.Current;
							if (i >= sprAuditSec_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet = sprAuditSec_Sheet1;
								sheet.RowCount = sheet.RowCount + 1;
							}
							sprAuditSec_Sheet1.Cells[i, 0].Text = current.AuditedSection;
							sprAuditSec_Sheet1.Cells[i, 1].Text = current.AnyOtherSection;
							sprAuditSec_Sheet1.Cells[i, 2].Text = ((!(current.AuditFlag == "Y")) ? "No" : "Yes");
							if (Information.IsDate(current.DateOfAudit))
							{
								sprAuditSec_Sheet1.Cells[i, 3].Text = Conversions.ToDate(current.DateOfAudit).ToString("dd/MM/yyyy");
							}
							sprAuditSec_Sheet1.Cells[i, 4].Value = current.AckNumOth;
							i++;
						}
					}
					finally
					{
						enumerator.Dispose();
					}
				}
				i = 0;
				List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditReportDetailsJSon>.Enumerator enumerator2 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditReportDetailsJSon>.Enumerator);
				if (ITR6.PartA_GEN2For6.AuditReportDetails != null)
				{
					try
					{
						enumerator2 = ITR6.PartA_GEN2For6.AuditReportDetails.GetEnumerator();
						while (enumerator2.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditReportDetailsJSon current2 = enumerator2.Current;
							if (i >= sprAuditReport_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet2 = sprAuditReport_Sheet1;
								sheet2.RowCount = sheet2.RowCount + 1;
							}
							sprAuditReport_Sheet1.Cells[i, 0].Value = current2.AuditReportAct;
							sprAuditReport_Sheet1.Cells[i, 1].Text = current2.AuditReportSection;
							sprAuditReport_Sheet1.Cells[i, 2].Text = ((!(current2.OtherITActFlag == "Y")) ? "No" : "Yes");
							if (Information.IsDate(current2.AuditReportDate))
							{
								sprAuditReport_Sheet1.Cells[i, 3].Text = Conversions.ToDate(current2.AuditReportDate).ToString("dd/MM/yyyy");
							}
							sprAuditReport_Sheet1.Cells[i, 4].Text = current2.AuditReportActOthers;
							i++;
						}
					}
					finally
					{
						enumerator2.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.HoldingStatus != null)
				{
					if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg))
					{
						cboHoldingStatus.SelectedIndex = Conversions.ToInteger(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg) - 1;
					}
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon>.Enumerator enumerator3 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon>.Enumerator);
					if (ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail != null)
					{
						try
						{
							enumerator3 = ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail.GetEnumerator();
							while (enumerator3.MoveNext())
							{
								BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon current3 = enumerator3.Current;
								if (i >= sprHoldingStatus_Sheet1.RowCount - 1)
								{
									FarPoint.Win.Spread.SheetView sheet3 = sprHoldingStatus_Sheet1;
									sheet3.RowCount = sheet3.RowCount + 1;
								}
								sprHoldingStatus_Sheet1.Cells[i, 0].Text = current3.CompDetails.CompPAN;
								sprHoldingStatus_Sheet1.Cells[i, 1].Text = current3.CompDetails.CompName;
								sprHoldingStatus_Sheet1.Cells[i, 2].Text = current3.CompDetails.AddressDetailWithZipCode.AddrDetail;
								sprHoldingStatus_Sheet1.Cells[i, 3].Text = current3.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
								sprHoldingStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(current3.CompDetails.AddressDetailWithZipCode.StateCode);
								sprHoldingStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(current3.CompDetails.AddressDetailWithZipCode.PinCode);
								sprHoldingStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current3.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + current3.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
								sprHoldingStatus_Sheet1.Cells[i, 8].Text = current3.CompDetails.AddressDetailWithZipCode.CountryCode;
								sprHoldingStatus_Sheet1.Cells[i, 9].Text = current3.CompDetails.AddressDetailWithZipCode.ZipCode;
								sprHoldingStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(current3.CompDetails.CompSharePercent);
								i++;
							}
						}
						finally
						{
							enumerator3.Dispose();
						}
					}
					if (ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail != null)
					{
						i = 0;
						List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon>.Enumerator enumerator4 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon>.Enumerator);
						try
						{
							enumerator4 = ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail.GetEnumerator();
							while (enumerator4.MoveNext())
							{
								BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon current4 = enumerator4.Current;
								if (i >= sprSubsidaryStatus_Sheet1.RowCount - 1)
								{
									FarPoint.Win.Spread.SheetView sheet4 = sprSubsidaryStatus_Sheet1;
									sheet4.RowCount = sheet4.RowCount + 1;
								}
								sprSubsidaryStatus_Sheet1.Cells[i, 1].Text = current4.CompDetails.CompName;
								sprSubsidaryStatus_Sheet1.Cells[i, 0].Text = current4.CompDetails.CompPAN;
								sprSubsidaryStatus_Sheet1.Cells[i, 2].Text = current4.CompDetails.AddressDetailWithZipCode.AddrDetail;
								sprSubsidaryStatus_Sheet1.Cells[i, 3].Text = current4.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
								sprSubsidaryStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(current4.CompDetails.AddressDetailWithZipCode.StateCode);
								sprSubsidaryStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(current4.CompDetails.AddressDetailWithZipCode.PinCode);
								sprSubsidaryStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current4.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + current4.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
								sprSubsidaryStatus_Sheet1.Cells[i, 8].Text = current4.CompDetails.AddressDetailWithZipCode.CountryCode;
								sprSubsidaryStatus_Sheet1.Cells[i, 9].Text = current4.CompDetails.AddressDetailWithZipCode.ZipCode;
								sprSubsidaryStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(current4.CompDetails.CompSharePercent);
								i++;
							}
						}
						finally
						{
							enumerator4.Dispose();
						}
					}
				}
				i = 0;
				List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.BusOrganisationJSon>.Enumerator enumerator5 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.BusOrganisationJSon>.Enumerator);
				string text = default(string);
				if (ITR6.PartA_GEN2For6.BusOrganisation != null)
				{
					try
					{
						enumerator5 = ITR6.PartA_GEN2For6.BusOrganisation.GetEnumerator();
						while (enumerator5.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.BusOrganisationJSon current5 = enumerator5.Current;
							if (i >= sprBusiness_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet5 = sprBusiness_Sheet1;
								sheet5.RowCount = sheet5.RowCount + 1;
							}
							if (current5.BusOrgType == "AMALGAMATING")
							{
								text = "Amalgamating";
							}
							else if (current5.BusOrgType == "AMALGAMATED")
							{
								text = "Amalgamated";
							}
							else if (current5.BusOrgType == "DEMERGED")
							{
								text = "Demerged";
							}
							else if (current5.BusOrgType == "RESULTING")
							{
								text = "Resulting";
							}
							sprBusiness_Sheet1.Cells[i, 0].Text = text;
							sprBusiness_Sheet1.Cells[i, 2].Text = current5.CompName;
							sprBusiness_Sheet1.Cells[i, 1].Text = current5.BusOrgPAN;
							sprBusiness_Sheet1.Cells[i, 3].Text = current5.AddressDetailWithZipCode.AddrDetail;
							sprBusiness_Sheet1.Cells[i, 4].Text = current5.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprBusiness_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(current5.AddressDetailWithZipCode.StateCode);
							sprBusiness_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current5.AddressDetailWithZipCode.CountryCode) + "-" + current5.AddressDetailWithZipCode.CountryCode.ToString();
							sprBusiness_Sheet1.Cells[i, 8].Text = current5.AddressDetailWithZipCode.CountryCode;
							sprBusiness_Sheet1.Cells[i, 6].Text = Conversions.ToString(current5.AddressDetailWithZipCode.PinCode);
							sprBusiness_Sheet1.Cells[i, 9].Text = current5.AddressDetailWithZipCode.ZipCode;
							if (Information.IsDate(current5.DateOfBusinessOrg))
							{
								sprBusiness_Sheet1.Cells[i, 10].Text = Conversions.ToDate(current5.DateOfBusinessOrg).ToString("dd/MM/yyyy");
							}
							i++;
						}
					}
					finally
					{
						enumerator5.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.KeyPersons != null)
				{
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.KeyPersonsJSon>.Enumerator enumerator6 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.KeyPersonsJSon>.Enumerator);
					try
					{
						enumerator6 = ITR6.PartA_GEN2For6.KeyPersons.GetEnumerator();
						while (enumerator6.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.KeyPersonsJSon current6 = enumerator6.Current;
							if (i >= sprKeyPersons_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet6 = sprKeyPersons_Sheet1;
								sheet6.RowCount = sheet6.RowCount + 1;
							}
							sprKeyPersons_Sheet1.Cells[i, 0].Text = current6.PersonName;
							if (current6.Designation == "MD")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Managing Director";
							}
							else if (current6.Designation == "DIR")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Director";
							}
							else if (current6.Designation == "SEC")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Secretary";
							}
							else if (current6.Designation == "CEO")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Executive Officer";
							}
							else if (current6.Designation == "CFO")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Financial officer";
							}
							else if (current6.Designation == "MGR")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Manager";
							}
							else if (current6.Designation == "OPO")
							{
								sprKeyPersons_Sheet1.Cells[i, 1].Text = "Any other Principal Officer";
							}
							sprKeyPersons_Sheet1.Cells[i, 3].Text = current6.AddressDetailWithZipCode.AddrDetail;
							sprKeyPersons_Sheet1.Cells[i, 4].Text = current6.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprKeyPersons_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(current6.AddressDetailWithZipCode.StateCode);
							sprKeyPersons_Sheet1.Cells[i, 8].Text = TPITRMod1.GetCountryName(current6.AddressDetailWithZipCode.CountryCode) + "-" + current6.AddressDetailWithZipCode.CountryCode.ToString();
							sprKeyPersons_Sheet1.Cells[i, 9].Text = current6.AddressDetailWithZipCode.CountryCode;
							sprKeyPersons_Sheet1.Cells[i, 6].Text = Conversions.ToString(current6.AddressDetailWithZipCode.PinCode);
							sprKeyPersons_Sheet1.Cells[i, 10].Text = current6.AddressDetailWithZipCode.ZipCode;
							sprKeyPersons_Sheet1.Cells[i, 2].Text = current6.KeyPerPAN;
							sprKeyPersons_Sheet1.Cells[i, 11].Text = current6.KeyPersnAadhaar;
							sprKeyPersons_Sheet1.Cells[i, 7].Text = current6.DirectorIdNo;
							i++;
						}
					}
					finally
					{
						enumerator6.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.ShareHolderInfo != null)
				{
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.ShareHolderInfoJSon>.Enumerator enumerator7 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.ShareHolderInfoJSon>.Enumerator);
					try
					{
						enumerator7 = ITR6.PartA_GEN2For6.ShareHolderInfo.GetEnumerator();
						while (enumerator7.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.ShareHolderInfoJSon current7 = enumerator7.Current;
							if (i >= sprShareHolder_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet7 = sprShareHolder_Sheet1;
								sheet7.RowCount = sheet7.RowCount + 1;
							}
							sprShareHolder_Sheet1.Cells[i, 0].Text = current7.ShareHolderInfoName;
							sprShareHolder_Sheet1.Cells[i, 1].Text = current7.ShareHolderPAN;
							sprShareHolder_Sheet1.Cells[i, 10].Text = current7.ShareHolderAadhaar;
							sprShareHolder_Sheet1.Cells[i, 2].Text = current7.AddressDetailWithZipCode.AddrDetail;
							sprShareHolder_Sheet1.Cells[i, 3].Text = current7.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprShareHolder_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(current7.AddressDetailWithZipCode.StateCode);
							sprShareHolder_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current7.AddressDetailWithZipCode.CountryCode) + "-" + current7.AddressDetailWithZipCode.CountryCode.ToString();
							sprShareHolder_Sheet1.Cells[i, 8].Text = current7.AddressDetailWithZipCode.CountryCode;
							sprShareHolder_Sheet1.Cells[i, 5].Text = Conversions.ToString(current7.AddressDetailWithZipCode.PinCode);
							sprShareHolder_Sheet1.Cells[i, 9].Text = current7.AddressDetailWithZipCode.ZipCode;
							sprShareHolder_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(current7.PercentageOfShare));
							i++;
						}
					}
					finally
					{
						enumerator7.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.OwnershipInfo != null)
				{
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.OwnershipInfoJSon>.Enumerator enumerator8 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.OwnershipInfoJSon>.Enumerator);
					try
					{
						enumerator8 = ITR6.PartA_GEN2For6.OwnershipInfo.GetEnumerator();
						while (enumerator8.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.OwnershipInfoJSon current8 = enumerator8.Current;
							if (i >= sprOwnership_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet8 = sprOwnership_Sheet1;
								sheet8.RowCount = sheet8.RowCount + 1;
							}
							sprOwnership_Sheet1.Cells[i, 0].Text = current8.OwnerName;
							sprOwnership_Sheet1.Cells[i, 1].Text = current8.OwnerPAN;
							sprOwnership_Sheet1.Cells[i, 10].Text = current8.OwnerAadhaar;
							sprOwnership_Sheet1.Cells[i, 2].Text = current8.AddressDetailWithZipCode.AddrDetail;
							sprOwnership_Sheet1.Cells[i, 3].Text = current8.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprOwnership_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(current8.AddressDetailWithZipCode.StateCode);
							sprOwnership_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current8.AddressDetailWithZipCode.CountryCode) + "-" + current8.AddressDetailWithZipCode.CountryCode.ToString();
							sprOwnership_Sheet1.Cells[i, 8].Text = current8.AddressDetailWithZipCode.CountryCode;
							sprOwnership_Sheet1.Cells[i, 5].Text = Conversions.ToString(current8.AddressDetailWithZipCode.PinCode);
							sprOwnership_Sheet1.Cells[i, 9].Text = current8.AddressDetailWithZipCode.ZipCode;
							sprOwnership_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(current8.PercentageOfShare));
							i++;
						}
					}
					finally
					{
						enumerator8.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls != null)
				{
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompImmediatePrntCompDtlsJSon>.Enumerator enumerator9 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompImmediatePrntCompDtlsJSon>.Enumerator);
					try
					{
						enumerator9 = ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls.GetEnumerator();
						while (enumerator9.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompImmediatePrntCompDtlsJSon current9 = enumerator9.Current;
							if (i >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet9 = sprFrnCompImmediatePrntCompDtls_Sheet1;
								sheet9.RowCount = sheet9.RowCount + 1;
							}
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 0].Text = current9.Name;
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 1].Text = current9.AddressDetailWithZipCode.AddrDetail;
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 2].Text = current9.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(current9.AddressDetailWithZipCode.StateCode);
							if (current9.AddressDetailWithZipCode.CountryCode != null)
							{
								sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(current9.AddressDetailWithZipCode.CountryCode) + "-" + current9.AddressDetailWithZipCode.CountryCode.ToString();
							}
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(current9.AddressDetailWithZipCode.PinCode);
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 6].Text = current9.AddressDetailWithZipCode.ZipCode;
							if (current9.CountryOfResidence != null)
							{
								sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current9.CountryOfResidence) + "-" + current9.CountryOfResidence.ToString();
							}
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 8].Text = current9.PAN;
							sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 9].Text = current9.TaxpayerRegNumber;
							i++;
						}
					}
					finally
					{
						enumerator9.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls != null)
				{
					i = 0;
					List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompUltimatePrntCompDtlsJSon>.Enumerator enumerator10 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompUltimatePrntCompDtlsJSon>.Enumerator);
					try
					{
						enumerator10 = ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls.GetEnumerator();
						while (enumerator10.MoveNext())
						{
							BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompUltimatePrntCompDtlsJSon current10 = enumerator10.Current;
							if (i >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheet10 = sprFrnCompUltimatePrntCompDtls_Sheet1;
								sheet10.RowCount = sheet10.RowCount + 1;
							}
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 0].Text = current10.Name;
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 1].Text = current10.AddressDetailWithZipCode.AddrDetail;
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 2].Text = current10.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(current10.AddressDetailWithZipCode.StateCode);
							if (current10.AddressDetailWithZipCode.CountryCode != null)
							{
								sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(current10.AddressDetailWithZipCode.CountryCode) + "-" + current10.AddressDetailWithZipCode.CountryCode.ToString();
							}
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(current10.AddressDetailWithZipCode.PinCode);
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 6].Text = current10.AddressDetailWithZipCode.ZipCode;
							if (current10.CountryOfResidence != null)
							{
								sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(current10.CountryOfResidence) + "-" + current10.CountryOfResidence.ToString();
							}
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 8].Text = current10.PAN;
							sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 9].Text = current10.TaxpayerRegNumber;
							i++;
						}
					}
					finally
					{
						enumerator10.Dispose();
					}
				}
				if (ITR6.PartA_GEN2For6.NatureOfComp != null)
				{
					if (ITR6.PartA_GEN2For6.NatureOfComp.PubSectCompUs2_36AFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.RBICompFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.CompLes40PercSharGovRBIFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.BankCompUs5Flg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.SchedBankOfRBIActFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.CompWithIRDARegisterFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.NonBankFIICompFlg == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "No";
					}
					if (ITR6.PartA_GEN2For6.NatureOfComp.CompanyUnlistedFlag == "Y")
					{
						sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "Yes";
					}
					else
					{
						sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "No";
					}
				}
				if (ITR6.PartA_GEN2For6.NatOfBus == null)
				{
					return;
				}
				i = 0;
				List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson>.Enumerator enumerator11 = default(List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson>.Enumerator);
				try
				{
					enumerator11 = ITR6.PartA_GEN2For6.NatOfBus.NatureOfBusiness.GetEnumerator();
					while (enumerator11.MoveNext())
					{
						BriteRex.API21.ITR6_25MainJson.ITRJSon.PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson current11 = enumerator11.Current;
						if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheet11 = sprBusinessActivity_Sheet1;
							sheet11.RowCount = sheet11.RowCount + 1;
						}
						sprBusinessActivity_Sheet1.Cells[i, 0].Text = current11.Code;
						sprBusinessActivity_Sheet1.Cells[i, 1].Text = current11.TradeName1;
						sprBusinessActivity_Sheet1.Cells[i, 2].Text = current11.Description;
						i++;
					}
				}
				finally
				{
					enumerator11.Dispose();
				}
			}
		}
	}
}
