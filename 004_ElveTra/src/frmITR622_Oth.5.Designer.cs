using System;

namespace ElveTra
{
	public partial class frmITR622_Oth : global::System.Windows.Forms.Form
	{
		private void frmITR622_Oth_Load(object sender, global::System.EventArgs e)
		{
			SetSpreadWidth(0);
			System.Data.DataRow[] rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
			var i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1))
				{
					sprDtlsSHEndPreviousYearUC_Sheet1.RowCount = sprDtlsSHEndPreviousYearUC_Sheet1.RowCount + 1;
				}

				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsSHEndPreviousYearUC_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1))
				{
					sprDtlsEquityShareEndPrvYr_Sheet1.RowCount = sprDtlsEquityShareEndPrvYr_Sheet1.RowCount + 1;
				}

				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsEquityShareEndPrvYr_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1))
				{
					sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount = sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount + 1;
				}

				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 10].Value = Convert.ToString(r["SchCol11"]);
				sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[(int)(i), 11].Text = Convert.ToString(r["SchCol12"]);
				i = (short)(i + 1);
			}



			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsSHEndPreviousYearSU_Sheet1.RowCount - 1))
				{
					sprDtlsSHEndPreviousYearSU_Sheet1.RowCount = sprDtlsSHEndPreviousYearSU_Sheet1.RowCount + 1;
				}

				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprDtlsSHEndPreviousYearSU_Sheet1.Cells[(int)(i), 10].Text = Convert.ToString(r["SchCol11"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount - 1))
				{
					sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount + 1;
				}

				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[(int)(i), 10].Text = Convert.ToString(r["SchCol11"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount - 1))
				{
					sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount = sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount + 1;
				}

				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 10].Value = Convert.ToString(r["SchCol11"]);
				sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[(int)(i), 11].Text = Convert.ToString(r["SchCol12"]);
				i = (short)(i + 1);
			}



			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsBldLandResHouseUC_Sheet1.RowCount - 1))
				{
					sprDtlsBldLandResHouseUC_Sheet1.RowCount = sprDtlsBldLandResHouseUC_Sheet1.RowCount + 1;
				}

				sprDtlsBldLandResHouseUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsBldLandResHouseUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsBldLandResHouseUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsBldLandResHouseUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsBldLandResHouseUC_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsBldLandNotResHouseUC_Sheet1.RowCount - 1))
				{
					sprDtlsBldLandNotResHouseUC_Sheet1.RowCount = sprDtlsBldLandNotResHouseUC_Sheet1.RowCount + 1;
				}

				sprDtlsBldLandNotResHouseUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsBldLandNotResHouseUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsBldLandNotResHouseUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsBldLandNotResHouseUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsBldLandNotResHouseUC_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsListedEquitySharesUC_Sheet1.RowCount - 1))
				{
					sprDtlsListedEquitySharesUC_Sheet1.RowCount = sprDtlsListedEquitySharesUC_Sheet1.RowCount + 1;
				}

				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 7].Value = Convert.ToString(r["SchCol8"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 10].Value = Convert.ToString(r["SchCol11"]);
				sprDtlsListedEquitySharesUC_Sheet1.Cells[(int)(i), 11].Text = Convert.ToString(r["SchCol12"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsUnListedEquitySharesUC_Sheet1.RowCount - 1))
				{
					sprDtlsUnListedEquitySharesUC_Sheet1.RowCount = sprDtlsUnListedEquitySharesUC_Sheet1.RowCount + 1;
				}

				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 10].Text = Convert.ToString(r["SchCol11"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 11].Text = Convert.ToString(r["SchCol12"]);
				sprDtlsUnListedEquitySharesUC_Sheet1.Cells[(int)(i), 12].Text = Convert.ToString(r["SchCol13"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsOtherSecuritiesUC_Sheet1.RowCount - 1))
				{
					sprDtlsOtherSecuritiesUC_Sheet1.RowCount = sprDtlsOtherSecuritiesUC_Sheet1.RowCount + 1;
				}

				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 10].Text = Convert.ToString(r["SchCol11"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 11].Text = Convert.ToString(r["SchCol12"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 12].Text = Convert.ToString(r["SchCol13"]);
				sprDtlsOtherSecuritiesUC_Sheet1.Cells[(int)(i), 13].Text = Convert.ToString(r["SchCol14"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount - 1))
				{
					sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount = sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount + 1;
				}

				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsLoansAdvancesUC_Sheet1.RowCount - 1))
				{
					sprDtlsLoansAdvancesUC_Sheet1.RowCount = sprDtlsLoansAdvancesUC_Sheet1.RowCount + 1;
				}

				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				sprDtlsLoansAdvancesUC_Sheet1.Cells[(int)(i), 7].Value = Convert.ToString(r["SchCol8"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsVehiclestransportUC_Sheet1.RowCount - 1))
				{
					sprDtlsVehiclestransportUC_Sheet1.RowCount = sprDtlsVehiclestransportUC_Sheet1.RowCount + 1;
				}

				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsVehiclestransportUC_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount - 1))
				{
					sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount = sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount + 1;
				}

				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsLiabilitiesUC_Sheet1.RowCount - 1))
				{
					sprDtlsLiabilitiesUC_Sheet1.RowCount = sprDtlsLiabilitiesUC_Sheet1.RowCount + 1;
				}

				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				sprDtlsLiabilitiesUC_Sheet1.Cells[(int)(i), 7].Value = Convert.ToString(r["SchCol8"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsBldLandResHouseSU_Sheet1.RowCount - 1))
				{
					sprDtlsBldLandResHouseSU_Sheet1.RowCount = sprDtlsBldLandResHouseSU_Sheet1.RowCount + 1;
				}

				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsBldLandResHouseSU_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsBldLandNotResHouseSU_Sheet1.RowCount - 1))
				{
					sprDtlsBldLandNotResHouseSU_Sheet1.RowCount = sprDtlsBldLandNotResHouseSU_Sheet1.RowCount + 1;
				}

				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsBldLandNotResHouseSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsLoansAdvancesSU_Sheet1.RowCount - 1))
				{
					sprDtlsLoansAdvancesSU_Sheet1.RowCount = sprDtlsLoansAdvancesSU_Sheet1.RowCount + 1;
				}

				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsLoansAdvancesSU_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsCapitalContributionSU_Sheet1.RowCount - 1))
				{
					sprDtlsCapitalContributionSU_Sheet1.RowCount = sprDtlsCapitalContributionSU_Sheet1.RowCount + 1;
				}

				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsCapitalContributionSU_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount - 1))
				{
					sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount = sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount + 1;
				}

				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 5].Text = Convert.ToString(r["SchCol6"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 7].Value = Convert.ToString(r["SchCol8"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[(int)(i), 9].Text = Convert.ToString(r["SchCol10"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsVehiclestransportSU_Sheet1.RowCount - 1))
				{
					sprDtlsVehiclestransportSU_Sheet1.RowCount = sprDtlsVehiclestransportSU_Sheet1.RowCount + 1;
				}

				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				sprDtlsVehiclestransportSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsJewelleryAcquiredSU_Sheet1.RowCount - 1))
				{
					sprDtlsJewelleryAcquiredSU_Sheet1.RowCount = sprDtlsJewelleryAcquiredSU_Sheet1.RowCount + 1;
				}

				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 4].Value = Convert.ToString(r["SchCol5"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 6].Text = Convert.ToString(r["SchCol7"]);
				sprDtlsJewelleryAcquiredSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsArchaeologicalCollctSU_Sheet1.RowCount - 1))
				{
					sprDtlsArchaeologicalCollctSU_Sheet1.RowCount = sprDtlsArchaeologicalCollctSU_Sheet1.RowCount + 1;
				}

				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 0].Value = Convert.ToString(r["SchCol1"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 1].Text = Convert.ToString(r["SchCol2"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 2].Text = Convert.ToString(r["SchCol3"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 7].Text = Convert.ToString(r["SchCol8"]);
				sprDtlsArchaeologicalCollctSU_Sheet1.Cells[(int)(i), 8].Text = Convert.ToString(r["SchCol9"]);
				i = (short)(i + 1);
			}

			rsItr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
			i = Convert.ToInt16(0);
			foreach (System.Data.DataRow r in rsItr)
			{
				if ((i >= sprDtlsLiabilitiesSU_Sheet1.RowCount - 1))
				{
					sprDtlsLiabilitiesSU_Sheet1.RowCount = sprDtlsLiabilitiesSU_Sheet1.RowCount + 1;
				}

				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 0].Text = Convert.ToString(r["SchCol1"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 1].Value = Convert.ToString(r["SchCol2"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 2].Value = Convert.ToString(r["SchCol3"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 3].Text = Convert.ToString(r["SchCol4"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 4].Text = Convert.ToString(r["SchCol5"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 5].Value = Convert.ToString(r["SchCol6"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 6].Value = Convert.ToString(r["SchCol7"]);
				sprDtlsLiabilitiesSU_Sheet1.Cells[(int)(i), 7].Value = Convert.ToString(r["SchCol8"]);
				i = (short)(i + 1);
			}
		}
	}
}
