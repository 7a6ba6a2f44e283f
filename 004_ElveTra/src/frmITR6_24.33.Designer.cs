using System.Data;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private int CheckScheduleSH(int lnLineNumber)
        {
            System.Data.DataRow[] foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
            bool blnNatureOfCompanySH = false;
            string lcMessage = "";
            if (foundrows.Length > 0)
            {
                foreach (DataRow dr in foundrows)
                {
                    if (dr["SchName"].ToString() == "DtlsSHEndPreviousYearUC" | dr["SchName"].ToString() == "DtlsEquityShareEndPrvYr" | dr["SchName"].ToString() == "SHDtlsAnyTimePrevYearUC")
                    {
                        blnNatureOfCompanySH = true;
                        break;
                    }
                }
            }
            if (blnNatureOfCompanySH & sprNatureOFCompany_Sheet1.Cells[8, 1].Text == "Yes")
            {
                lcMessage = "Part-A Gen-2: Nature of Company Sr.No 9 Selected Yes and Schedule SH-1 are filled.";
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                WriteErrorFile(lnLineNumber, lcMessage);
                lnLineNumber = lnLineNumber + 1;
            }
            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
            blnNatureOfCompanySH = false;
            foreach (DataRow dr in foundrows)
            {
                if (dr["SchName"].ToString() == "DtlsBldLandResHouseUC" | dr["SchName"].ToString() == "DtlsBldLandNotResHouseUC" | dr["SchName"].ToString() == "DtlsListedEquitySharesUC" | dr["SchName"].ToString() == "DtlsUnListedEquitySharesUC" | dr["SchName"].ToString() == "DtlsOtherSecuritiesUC" | dr["SchName"].ToString() == "DtlsCapitalContributionOthEntityUC" | dr["SchName"].ToString() == "DtlsLoansAdvancesUC" | dr["SchName"].ToString() == "DtlsVehiclestransportUC" | dr["SchName"].ToString() == "DtlsJewelleryArchCollectionsUC" | dr["SchName"].ToString() == "DtlsLiabilitiesUC")
                {
                    blnNatureOfCompanySH = true;
                    break;
                }
            }
            if (!blnNatureOfCompanySH & sprNatureOFCompany_Sheet1.Cells[9, 1].Text == "Yes")
            {
                lcMessage = "Part-A Gen-2: Nature of Company Sr.No 10 Selected Yes but Schedule AL-1 not filled.";
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                WriteErrorFile(lnLineNumber, lcMessage);
                lnLineNumber = lnLineNumber + 1;
            }

            if (blnNatureOfCompanySH & sprNatureOFCompany_Sheet1.Cells[9, 1].Text == "No")
            {
                lcMessage = "Part-A Gen-2: Nature of Company Sr.No 10 Selected No but Schedule AL-1 are filled.";
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                WriteErrorFile(lnLineNumber, lcMessage);
                lnLineNumber = lnLineNumber + 1;
            }

            blnNatureOfCompanySH = false;
            foreach (DataRow dr in foundrows)
            {
                if (dr["SchName"].ToString() == "DtlsBldLandResHouseSU" | dr["SchName"].ToString() == "DtlsBldLandNotResHouseSU" | dr["SchName"].ToString() == "DtlsLoansAdvancesSU" | dr["SchName"].ToString() == "DtlsCapitalContributionSU" | dr["SchName"].ToString() == "DtlsAcqustSharesSecuritiesSU" | dr["SchName"].ToString() == "DtlsVehiclestransportSU" | dr["SchName"].ToString() == "DtlsJewelleryAcquiredSU" | dr["SchName"].ToString() == "DtlsArchaeologicalCollctSU" | dr["SchName"].ToString() == "DtlsLiabilitiesSU")
                {
                    blnNatureOfCompanySH = true;
                    break;
                }
            }
            if (!blnNatureOfCompanySH & sprNatureOFCompany_Sheet1.Cells[10, 1].Text == "Yes")
            {
                lcMessage = "Part-A Gen-2: Nature of Company Sr.No 11 Selected Yes but Schedule AL-2 not filled.";
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                WriteErrorFile(lnLineNumber, lcMessage);
                lnLineNumber = lnLineNumber + 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter Name Of Shareholder";
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Select Residential Status in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Select Type of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol6"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter correct Date of Allotment in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter No of shares held in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter face value pr Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter Issue Price pr Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol10"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 A . Details of shareholding : Enter Amount Received in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
            i = 0;
            if (foundrows.Length > 0)
            {
                foreach (DataRow row in foundrows)
                {
                    if (row["SchCol1"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter Name of Applicantin row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol2"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Select Residential Status in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol3"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Select Type Of Shares in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol5"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter PAN in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (Information.IsDate(row["SchCol6"].ToString()) == false)
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter correct Date of Application in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol7"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter Number of Shares in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }
                    if (row["SchCol8"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter application money received in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol9"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter Face Value per Share in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }

                    if (row["SchCol10"].ToString() == "")
                    {
                        lcMessage = "Schedule SH-1 B .Details of equity share: Enter Purposed issue Price in row no " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                        sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                        WriteErrorFile(lnLineNumber, lcMessage);
                        lnLineNumber = lnLineNumber + 1;
                    }
                    i += 1;
                }
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select Residential Status in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select types of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter No of Shares Held in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter face value per share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Issue price per sharein row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter paid Up Value in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol9"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (Information.IsDate(row["SchCol10"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Date of Cease in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol11"].ToString() == "")
                {
                    lcMessage = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Mode of Cessation in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter Name of Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Select Category of Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : select type of Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding :  Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol6"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter correct Date of allotment in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter no of shares held in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter Face value Per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter issue price per share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol10"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter Paid up value per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol11"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 A .Details of shareholding : Enter Share Premium in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Name of Applicant in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Select Category of Applicant in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Select types of shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol6"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Correct Date of application in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter No of Shares Applied in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Face value per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Purposed issue Price in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol10"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Money in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol11"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Premium in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-2 B
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Select category of Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Select type of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol5"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter No of Shares Held in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder :  Enter Face Value per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder :Enter Issue Price per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Paid up value per Share in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol10"].ToString()) == false)
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter date of which cease to be Shareholder in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol11"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Mode of Cessation in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol12"].ToString() == "")
                {
                    lcMessage = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in if Transfer in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-2 C
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Address in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 A .Details of building or land appurtenant  : Enter PIN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Date of Aquasition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Purpose for Which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-1 A as AL-1 A
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 B .land or building not in residential house : Enter Address in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 B .land or building not in residential house : Enter PIN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 B .land or building not in residential house : Enter Date of Aquasition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 B .land or building not in residential house : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 B .land or building not in residential house : Enter Purpose for Which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-1 B as AL-1 B
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 C .Details of listed equity shares : Enter Number of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 C .Details of listed equity shares : Enter Types of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 C .Details of listed equity shares : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-1 C as AL-1 C
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Company Name in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol12"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol13"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;

                }

                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Select Types of Securities in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Select Listed or Unlisted in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol13"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol14"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Name of Entity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Opening Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Countributed in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Withdrawn in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount of Profit/Loss in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Closing Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-1 F as Sch AL-1 F
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Name of Person in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Opening Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Received in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Paid in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Intrest Credited if any in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Closing balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 G . Details of  Loans & Advances : Enter Rate of interest in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Registration No of Vehicle in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol5"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter correct date of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Purpose for which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-1 H as AL-1 H
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 I .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Quantity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Cost of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol5"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter correct date of aquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Purpose for which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-1 I as AL-1 I
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Name of Person in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Opening Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Amount Received in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Amount Paid in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Intrest Credited in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Closing Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-1 J .Details of liabilities : Enter Rate of Intrest in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Address in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter PIN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol3"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Date of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Purposed for which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Wheather Transffered on or before in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                //  Sch SH-2 A as Sch AL-2 A
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building  : Enter Address in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building : Enter PIN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol3"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building : Enter Date of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building : Enter cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building : Enter Purposed for which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 B . Details of land or building : Enter Wheather Transffered on or before in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-2 B as Sch AL-2 B
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Name of person in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol3"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Date of Loan and advance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount of Loan in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Wheather Loan/Advance Repaid in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Closing Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Rate of Intrest in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;

                }
                // Sch SH-2 C as Sch AL-2 C
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution: Enter Name of Entity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution: Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol3"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution: Enter Date of Capital contribution in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution: Enter Amount of Countribution in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution  : Enter Amount Withdrawn in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution  : Enter Amount of Profitt/ Loss in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 D .Details of capital contribution  : Enter Closing Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-2 D as Sch AL-2 D
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Name of Entity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Select Type of Shares in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter No of Shares/Securities acquired in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol7"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Date of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Wheather Transfered in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol10"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter if yes then closing balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-2 E as Sch AL-2 E
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Particular of Asset in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Reg. No of Vehicle in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol5"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Date of acquition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Purpose for which used  in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Wheather transferred in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Sch SH-2 F as Sch AL-2 F
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Select Particular of Asset in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Enter quantity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Enter cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol4"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Enter Date of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Select purposed for which used  in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Select Wheather Transferrd in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 G .Details of Jewellery acquired : Enter closing balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-2 G as Sch AL-2 G
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select Particular of asset in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter quantity in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter cost of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (Information.IsDate(row["SchCol5"].ToString()) == false)
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter Date of acquisition in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: select purpose for which used in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select wheather transferrd in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol9"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter closing balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                // Sch SH-2 H as Sch AL-2 H
                i += 1;
            }

            foundrows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
            i = 0;
            foreach (DataRow row in foundrows)
            {
                if (row["SchCol1"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Name of Person in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol2"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter PAN in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol3"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Opening Balance  in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol4"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Received in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }


                if (row["SchCol5"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Paid in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol6"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter interest Credited in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol7"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Closing Balance in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;
                }

                if (row["SchCol8"].ToString() == "")
                {
                    lcMessage = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Rate of Intrest in row no " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lcMessage);
                    lnLineNumber = lnLineNumber + 1;

                }
                // Sch SH-2 I as Sch AL-2 I
                i += 1;
            }

            return lnLineNumber;
        }
    }
}
