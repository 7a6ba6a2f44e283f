/*
 * Copies the share-holding and asset/liability schedules of a parsed ITR6 return into rows of the
 * shared table TPITRMod1.dtScheduleSH_AL, and sets three yes/no cells on the nature-of-company
 * sheet. The method first reloads that table through Connect.GetTable, which fixes the columns
 * every later row must use. It then walks ScheduleSH and ScheduleAL, skipping any section or list
 * that is null. Each list item becomes one row tagged with assessee number, assessment year, a
 * SchType of "SH" or "AL" and a SchName naming the source list, with its fields in numbered SchCol
 * columns whose meaning depends on SchName. Rows stay in memory; nothing here writes them to the
 * database.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Sch_SH = BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon;
using Sch_AL = BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        #region supporting.dll
        /// <summary>
        /// Takes the return by reference but only reads from it. Each call reloads the shared
        /// table, so rows added by an earlier call go away with the old table reference. A null
        /// ITR6 throws NullReferenceException at the first ScheduleSH access. A null ScheduleSH or
        /// ScheduleAL only skips that part and leaves its sheet cells unchanged. Rows are appended
        /// in a fixed order: SH unlisted-company lists, SH start-up lists, AL unlisted-company
        /// lists, then AL start-up lists, each list in its own item order.
        /// </summary>
        private void ImportScheduleSH_AL( ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6 )
        {
            // The filter value is a double, so num.ToString() normally renders it as -1 in the
            // query text. The query therefore matches rows stored under assessee number -1, not
            // the intAssesseeNo that the imported rows receive below.
            double num = -1.0;

            // Builds the SELECT by concatenation into the shared strsql field, which keeps this
            // text after the method returns. Each single quote in strAY is doubled so the value
            // stays inside the quoted literal: a value A'B is sent as 'A''B'. A null strAY becomes
            // an empty literal.
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo=" + num.ToString() + " and AY='" + ( TPITRMod1.strAY ?? "" ).Replace( "'", "''" ) + "'";
            TPITRMod1.dtScheduleSH_AL = new DataTable();
            // The table returned here becomes the shared target, and NewRow below takes its column
            // set from it. The query result must therefore contain AssesseeNo, AY, SchType,
            // SchName and SchCol1 through SchCol14. Otherwise the first indexer that names a
            // missing column throws ArgumentException. Any rows the query itself returns stay in
            // the table, ahead of the imported ones.
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable( TPITRMod1.strsql );


            // Schedule SH handling. When ScheduleSH is null, no SH rows are added and cell [8,1]
            // keeps whatever text it already had.
            if ( !Information.IsNothing( (object)ITR6.ScheduleSH ) )
            {
                // ========== Schedule SH
                this.i = 0;

                // Shareholding In Unlisted Comp
                if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngUnlistedCompany ) )
                {
                    // Binary, case-sensitive comparison, so only the exact flag "N" shows No.
                    // Every other value shows Yes, including "n", "Y", an empty string, or null
                    // (which Operators.CompareString treats as an empty string). The AL flags
                    // further down behave differently: they leave the cell untouched for anything
                    // other than N or Y.
                    if ( Operators.CompareString( ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag, "N", false ) == 0 )
                        this.sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "No";
                    else
                        this.sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "Yes";

                    // Every list is checked for null before it is iterated, and an empty list
                    // simply adds no rows. A null element inside a list would throw
                    // NullReferenceException on its first property read, because elements are not
                    // checked.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC ) )
                    {
                        // Items are appended in the list's enumeration order, so within one
                        // SchName the table keeps the order the items had in the return object.
                        foreach ( Sch_SH.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson DtlsSHEndPreviousYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC )
                        {
                            // NewRow creates a detached row carrying the table's schema and column
                            // defaults. The row joins the table only at Rows.Add, so an exception
                            // while its fields are being filled leaves no half-built row in the
                            // table.
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            // The four key columns are filled the same way in every block:
                            // in-memory assessee number, assessment year, schedule tag, and source
                            // list name. Code reading the table back must filter on SchType and
                            // SchName, because a given SchCol position holds different fields for
                            // different lists.
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "DtlsSHEndPreviousYearUC";

                            row["SchCol1"] = DtlsSHEndPreviousYearUC.ShareholderName;
                            row["SchCol2"] = DtlsSHEndPreviousYearUC.ResidentialStatus;
                            row["SchCol3"] = DtlsSHEndPreviousYearUC.ShareType;
                            row["SchCol4"] = DtlsSHEndPreviousYearUC.ShareTypeOthers;
                            row["SchCol5"] = DtlsSHEndPreviousYearUC.PAN;
                            // Information.IsDate tests whether the text parses as a date under the
                            // current culture, and only then is it converted and written as
                            // day/month/year text. For example, day 5 of month 3 becomes 05/03
                            // followed by the four-digit year. In a custom format "/" is replaced
                            // by the culture's date separator, so a culture using "." would
                            // produce 05.03 instead. A null, empty or unparseable date leaves
                            // SchCol6 unassigned, keeping the column default (DBNull unless the
                            // column defines one).
                            if ( Information.IsDate( (object)DtlsSHEndPreviousYearUC.AllotmentDate ) )
                                row["SchCol6"] = (object)Conversions.ToDate( DtlsSHEndPreviousYearUC.AllotmentDate ).ToString( "dd/MM/yyyy" );
                            // Counts and amounts are assigned as received. The DataColumn's data
                            // type decides any conversion, and a value it cannot store throws
                            // ArgumentException at that assignment, aborting the rest of the
                            // import.
                            row["SchCol7"] = DtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                            row["SchCol8"] = DtlsSHEndPreviousYearUC.FaceValuePerShare;
                            row["SchCol9"] = DtlsSHEndPreviousYearUC.IssuePricePerShare;
                            row["SchCol10"] = DtlsSHEndPreviousYearUC.AmountReceived;
                            // Rows.Add appends at the end of the table and gives the row the Added
                            // state. A later adapter update would therefore treat it as an insert.
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Application-money rows for unlisted companies use the same ten-column layout
                    // as the shareholder rows above. The applicant name goes in SchCol1, the
                    // application date in SchCol6, and the applied count, money received, face
                    // value and proposed issue price in SchCol7 to SchCol10.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr ) )
                    {
                        foreach ( Sch_SH.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson DtlsEquityShareEndPrvYr in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "DtlsEquityShareEndPrvYr";

                            row["SchCol1"] = DtlsEquityShareEndPrvYr.ApplicantName;
                            row["SchCol2"] = DtlsEquityShareEndPrvYr.ResidentialStatus;
                            row["SchCol3"] = DtlsEquityShareEndPrvYr.ShareType;
                            row["SchCol4"] = DtlsEquityShareEndPrvYr.ShareTypeOthers;
                            row["SchCol5"] = DtlsEquityShareEndPrvYr.PAN;
                            if ( Information.IsDate( (object)DtlsEquityShareEndPrvYr.ApplicationDate ) )
                                row["SchCol6"] = (object)Conversions.ToDate( DtlsEquityShareEndPrvYr.ApplicationDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol7"] = DtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            row["SchCol8"] = DtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            row["SchCol9"] = DtlsEquityShareEndPrvYr.FaceValuePerShare;
                            row["SchCol10"] = DtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Shareholders at any time during the year use a different, wider layout.
                    // There is no ShareTypeOthers, so PAN moves to SchCol4 and the share figures
                    // to SchCol5 to SchCol8. The allotment and cessation dates sit in SchCol9 and
                    // SchCol10, and the cessation mode and new shareholder's PAN in SchCol11 and
                    // SchCol12.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC ) )
                    {
                        foreach ( Sch_SH.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson SHDtlsAnyTimePrevYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "SHDtlsAnyTimePrevYearUC";

                            row["SchCol1"] = SHDtlsAnyTimePrevYearUC.ShareholderName;
                            row["SchCol2"] = SHDtlsAnyTimePrevYearUC.ResidentialStatus;
                            row["SchCol3"] = SHDtlsAnyTimePrevYearUC.ShareType;
                            row["SchCol4"] = SHDtlsAnyTimePrevYearUC.PAN;
                            row["SchCol5"] = SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld;
                            row["SchCol6"] = SHDtlsAnyTimePrevYearUC.FaceValuePerShare;
                            row["SchCol7"] = SHDtlsAnyTimePrevYearUC.IssuePricePerShare;
                            row["SchCol8"] = SHDtlsAnyTimePrevYearUC.AmountReceived;
                            // Each date is tested on its own, so a valid allotment date with a
                            // blank cessation date fills SchCol9 and leaves SchCol10 at its
                            // default.
                            if ( Information.IsDate( (object)SHDtlsAnyTimePrevYearUC.AllotmentDate ) )
                                row["SchCol9"] = (object)Conversions.ToDate( SHDtlsAnyTimePrevYearUC.AllotmentDate ).ToString( "dd/MM/yyyy" );
                            if ( Information.IsDate( (object)SHDtlsAnyTimePrevYearUC.CeaseShareholderDate ) )
                                row["SchCol10"] = (object)Conversions.ToDate( SHDtlsAnyTimePrevYearUC.CeaseShareholderDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol11"] = SHDtlsAnyTimePrevYearUC.CessationMode;
                            row["SchCol12"] = SHDtlsAnyTimePrevYearUC.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                }


                // ==========  ShrhldngStartUps
                this.i = 0;
                // Start-up shareholding block, run only when ShrhldngStartUps is present. Unlike
                // the unlisted-company block, it sets no flag cell on the sheet.
                if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngStartUps ) )
                {
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU ) )
                    {
                        foreach ( Sch_SH.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson DtlsSHEndPreviousYearSU in ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU )
                        {
                            // Grows the nature-of-company sheet by one row when the shared counter
                            // i has reached the sheet's last row index. Nothing in this loop
                            // changes i, and it was set to 0 just above. So with RowCount 1, the
                            // first item finds 0 >= 0 true and the sheet grows to 2 rows. After
                            // that, 0 >= 1 is false and no more rows are added. The DataTable row
                            // built below does not depend on this check.
                            if ( this.i >= this.sprNatureOFCompany_Sheet1.RowCount - 1 )
                            {
                                // Holding the sheet in a local lets one expression read RowCount
                                // and write RowCount + 1 on the same SheetView.
                                SheetView sprNatureOFCompany_Sheet1;
                                (sprNatureOFCompany_Sheet1 = this.sprNatureOFCompany_Sheet1).RowCount = sprNatureOFCompany_Sheet1.RowCount + 1;
                            }

                            // End-of-year start-up rows put ShareholderCategory in SchCol2 where
                            // unlisted-company rows keep residential status. They also add paid-up
                            // value and share premium in SchCol10 and SchCol11, so this list runs
                            // to SchCol11.
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "DtlsSHEndPreviousYearSU";
                            row["SchCol1"] = DtlsSHEndPreviousYearSU.ShareholderName;
                            row["SchCol2"] = DtlsSHEndPreviousYearSU.ShareholderCategory;
                            row["SchCol3"] = DtlsSHEndPreviousYearSU.ShareType;
                            row["SchCol4"] = DtlsSHEndPreviousYearSU.ShareTypeOthers;
                            row["SchCol5"] = DtlsSHEndPreviousYearSU.PAN;
                            if ( Information.IsDate( (object)DtlsSHEndPreviousYearSU.AllotmentDate ) )
                                row["SchCol6"] = (object)Conversions.ToDate( DtlsSHEndPreviousYearSU.AllotmentDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol7"] = DtlsSHEndPreviousYearSU.NumberOfSharesHeld;
                            row["SchCol8"] = DtlsSHEndPreviousYearSU.FaceValuePerShare;
                            row["SchCol9"] = DtlsSHEndPreviousYearSU.IssuePricePerShare;
                            row["SchCol10"] = DtlsSHEndPreviousYearSU.PaidUpValuePerShare;
                            row["SchCol11"] = DtlsSHEndPreviousYearSU.SharePremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Share application money pending allotment in start-ups. The applicant name
                    // and category lead, PAN is in SchCol5 and the application date in SchCol6, as
                    // in the unlisted-company application rows.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr ) )
                    {
                        foreach ( Sch_SH.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson DtlsShareAppMoneyAlltEndPrvYr in ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "DtlsShareAppMoneyAlltEndPrvYr";
                            row["SchCol1"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantName;
                            row["SchCol2"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantCategory;
                            row["SchCol3"] = DtlsShareAppMoneyAlltEndPrvYr.ShareType;
                            row["SchCol4"] = DtlsShareAppMoneyAlltEndPrvYr.ShareTypeOthers;
                            row["SchCol5"] = DtlsShareAppMoneyAlltEndPrvYr.PAN;
                            if ( Information.IsDate( (object)DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate ) )
                                row["SchCol6"] = (object)Conversions.ToDate( DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol7"] = DtlsShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied;
                            // SchCol8 is never assigned for this list, so it keeps the column
                            // default. Face value therefore starts at SchCol9, and the application
                            // money and premium land in SchCol11 and SchCol12.
                            row["SchCol9"] = DtlsShareAppMoneyAlltEndPrvYr.FaceValuePerShare;
                            row["SchCol10"] = DtlsShareAppMoneyAlltEndPrvYr.ProposedIssuePrice;
                            row["SchCol11"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationMoney;
                            row["SchCol12"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationPremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up shareholders at any time during the year have no ShareTypeOthers,
                    // so PAN sits in SchCol4. The allotment date falls in SchCol5, one position
                    // earlier than in DtlsSHEndPreviousYearSU.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU ) )
                    {
                        foreach ( Sch_SH.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson SHDtlsAnyTimePrevYearSU in ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "SH";
                            row["SchName"] = "SHDtlsAnyTimePrevYearSU";
                            row["SchCol1"] = SHDtlsAnyTimePrevYearSU.ShareholderName;
                            row["SchCol2"] = SHDtlsAnyTimePrevYearSU.ShareholderCategory;
                            row["SchCol3"] = SHDtlsAnyTimePrevYearSU.ShareType;
                            row["SchCol4"] = SHDtlsAnyTimePrevYearSU.PAN;
                            // Because the date comes before the share count here, SchCol6 to
                            // SchCol9 hold count, face value, issue price and paid-up value. The
                            // cessation date is in SchCol10, and the mode and new PAN are in
                            // SchCol11 and SchCol12.
                            if ( Information.IsDate( (object)SHDtlsAnyTimePrevYearSU.AllotmentDate ) )
                                row["SchCol5"] = (object)Conversions.ToDate( SHDtlsAnyTimePrevYearSU.AllotmentDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol6"] = SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld;
                            row["SchCol7"] = SHDtlsAnyTimePrevYearSU.FaceValuePerShare;
                            row["SchCol8"] = SHDtlsAnyTimePrevYearSU.IssuePricePerShare;
                            row["SchCol9"] = SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare;
                            if ( Information.IsDate( (object)SHDtlsAnyTimePrevYearSU.CeaseShareholderDate ) )
                                row["SchCol10"] = (object)Conversions.ToDate( SHDtlsAnyTimePrevYearSU.CeaseShareholderDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol11"] = SHDtlsAnyTimePrevYearSU.CessationMode;
                            row["SchCol12"] = SHDtlsAnyTimePrevYearSU.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                }
            }

            /* Sch AL */
            if ( !Information.IsNothing( (object)ITR6.ScheduleAL ) )
            {
                // ======  AsstLiabilitiesUnlistedCompany 
                this.i = 0;
                // Unlisted-company assets and liabilities. A null section adds no AL
                // unlisted-company rows and leaves cell [9,1] as it was.
                if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany ) )
                {
                    // Only the exact values "N" and "Y" change cell [9,1]. Any other flag,
                    // including null, empty or lower case, leaves the text the cell already had.
                    if ( Operators.CompareString( ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "N", false ) == 0 )
                        this.sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "No";
                    else if ( Operators.CompareString( ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "Y", false ) == 0 )
                        this.sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "Yes";

                    // Residential land and building rows use five columns: address, PIN code,
                    // acquisition date in SchCol3 when it parses, acquisition cost, and purpose.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson DtlsBldLandResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsBldLandResHouseUC";
                            row["SchCol1"] = DtlsBldLandResHouseUC.Address;
                            row["SchCol2"] = DtlsBldLandResHouseUC.PinCode;
                            if ( Information.IsDate( (object)DtlsBldLandResHouseUC.AcquisitionDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsBldLandResHouseUC.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsBldLandResHouseUC.AcquisitionCost;
                            row["SchCol5"] = DtlsBldLandResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Non-residential property rows share the residential layout column for column
                    // and differ only in SchName, so SchName is the only way to tell the two apart
                    // in the table.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany ) && !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson DtlsBldLandNotResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsBldLandNotResHouseUC";
                            row["SchCol1"] = DtlsBldLandNotResHouseUC.Address;
                            row["SchCol2"] = DtlsBldLandNotResHouseUC.PinCode;
                            if ( Information.IsDate( (object)DtlsBldLandNotResHouseUC.AcquisitionDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsBldLandNotResHouseUC.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsBldLandNotResHouseUC.AcquisitionCost;
                            row["SchCol5"] = DtlsBldLandNotResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // The remaining unlisted-company lists are grouped under this block, and each
                    // still checks its own list for null before iterating.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany ) )
                    {
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC ) )
                        {
                            // Listed equity rows carry no name, PAN or date. SchCol1 to SchCol12
                            // form four groups of three columns each: opening balance, shares
                            // acquired, shares transferred and closing balance. Each group holds a
                            // number of shares, a share type, and a cost (a sale consideration for
                            // the transferred group).
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson DtlsListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsListedEquitySharesUC";
                                row["SchCol1"] = DtlsListedEquitySharesUC.OpenBalNumberOfShares;
                                row["SchCol2"] = DtlsListedEquitySharesUC.OpenBalShareType;
                                row["SchCol3"] = DtlsListedEquitySharesUC.OpenBalAcquisitionCost;
                                row["SchCol4"] = DtlsListedEquitySharesUC.ShrsAcqNumberOfShares;
                                row["SchCol5"] = DtlsListedEquitySharesUC.ShrsAcqShareType;
                                row["SchCol6"] = DtlsListedEquitySharesUC.ShrsAcqAcquisitionCost;
                                row["SchCol7"] = DtlsListedEquitySharesUC.ShrsTrsNumberOfShares;
                                row["SchCol8"] = DtlsListedEquitySharesUC.ShrsTrsShareType;
                                row["SchCol9"] = DtlsListedEquitySharesUC.ShrsTrsSaleConsdr;
                                row["SchCol10"] = DtlsListedEquitySharesUC.ClBalNumberOfShares;
                                row["SchCol11"] = DtlsListedEquitySharesUC.ClBalShareType;
                                row["SchCol12"] = DtlsListedEquitySharesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC ) )
                        {
                            // Unlisted equity rows start with company name and PAN, put the
                            // subscription or purchase date in SchCol6, and run to SchCol13. They
                            // end with shares transferred, sale consideration, and the closing
                            // number and cost.
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson DtlsUnListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsUnListedEquitySharesUC";
                                row["SchCol1"] = DtlsUnListedEquitySharesUC.CompanyName;
                                row["SchCol2"] = DtlsUnListedEquitySharesUC.PAN;
                                row["SchCol3"] = DtlsUnListedEquitySharesUC.OpenBalNumberOfShares;
                                row["SchCol4"] = DtlsUnListedEquitySharesUC.OpenBalAcquisitionCost;
                                row["SchCol5"] = DtlsUnListedEquitySharesUC.ShrsAcqNumberOfShares;
                                if ( Information.IsDate( (object)DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate ) )
                                    row["SchCol6"] = (object)Conversions.ToDate( DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate ).ToString( "dd/MM/yyyy" );
                                row["SchCol7"] = DtlsUnListedEquitySharesUC.FaceValuePerShare;
                                row["SchCol8"] = DtlsUnListedEquitySharesUC.IssuePricePerShare;
                                row["SchCol9"] = DtlsUnListedEquitySharesUC.PurchasePricePerShare;
                                row["SchCol10"] = DtlsUnListedEquitySharesUC.ShrsTrsNumberOfShares;
                                row["SchCol11"] = DtlsUnListedEquitySharesUC.SaleConsideration;
                                row["SchCol12"] = DtlsUnListedEquitySharesUC.ClBalNumberOfShares;
                                row["SchCol13"] = DtlsUnListedEquitySharesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Other-securities rows are the widest written here, ending at SchCol14,
                        // which is why the loaded table must have columns up to SchCol14. The
                        // security type, its free-text alternative and the listed/unlisted flag
                        // take SchCol1 to SchCol3, and the purchase date takes SchCol7.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson DtlsOtherSecuritiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsOtherSecuritiesUC";
                                row["SchCol1"] = DtlsOtherSecuritiesUC.SecuritiesType;
                                row["SchCol2"] = DtlsOtherSecuritiesUC.SecuritiesTypeOthers;
                                row["SchCol3"] = DtlsOtherSecuritiesUC.ListedUnlistedFlag;
                                row["SchCol4"] = DtlsOtherSecuritiesUC.OpenBalNumberOfSecurities;
                                row["SchCol5"] = DtlsOtherSecuritiesUC.OpenBalAcquisitionCost;
                                row["SchCol6"] = DtlsOtherSecuritiesUC.ShrsAcqNumberOfSecurities;
                                if ( Information.IsDate( (object)DtlsOtherSecuritiesUC.SubscriptionPurchaseDate ) )
                                    row["SchCol7"] = (object)Conversions.ToDate( DtlsOtherSecuritiesUC.SubscriptionPurchaseDate ).ToString( "dd/MM/yyyy" );
                                row["SchCol8"] = DtlsOtherSecuritiesUC.FaceValuePerShare;
                                row["SchCol9"] = DtlsOtherSecuritiesUC.IssuePriceSecurity;
                                row["SchCol10"] = DtlsOtherSecuritiesUC.PurchasePricePerSecurity;
                                row["SchCol11"] = DtlsOtherSecuritiesUC.ShrsTrsNumberOfSecurities;
                                row["SchCol12"] = DtlsOtherSecuritiesUC.SaleConsideration;
                                row["SchCol13"] = DtlsOtherSecuritiesUC.ClBalNumberOfSecurities;
                                row["SchCol14"] = DtlsOtherSecuritiesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Capital contribution rows have no date. SchCol1 to SchCol7 hold entity
                        // name, PAN, opening balance, amount contributed, amount withdrawn,
                        // profit/loss/dividend amount and closing balance.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson DtlsCapitalContributionOthEntityUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsCapitalContributionOthEntityUC";
                                row["SchCol1"] = DtlsCapitalContributionOthEntityUC.EntityName;
                                row["SchCol2"] = DtlsCapitalContributionOthEntityUC.PAN;
                                row["SchCol3"] = DtlsCapitalContributionOthEntityUC.OpeningBalance;
                                row["SchCol4"] = DtlsCapitalContributionOthEntityUC.AmtContributedDrgTheYr;
                                row["SchCol5"] = DtlsCapitalContributionOthEntityUC.AmtWithdrawnDrgTheYr;
                                row["SchCol6"] = DtlsCapitalContributionOthEntityUC.AmtprofitLossDividend;
                                row["SchCol7"] = DtlsCapitalContributionOthEntityUC.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Loans and advances given use the same eight-column layout as
                        // DtlsLiabilitiesUC below: person, PAN, opening balance, received, paid,
                        // interest credited, closing balance and rate. SchName again separates the
                        // two.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson DtlsLoansAdvancesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsLoansAdvancesUC";
                                row["SchCol1"] = DtlsLoansAdvancesUC.PersonName;
                                row["SchCol2"] = DtlsLoansAdvancesUC.PAN;
                                row["SchCol3"] = DtlsLoansAdvancesUC.OpeningBalance;
                                row["SchCol4"] = DtlsLoansAdvancesUC.AmountReceived;
                                row["SchCol5"] = DtlsLoansAdvancesUC.AmountPaid;
                                row["SchCol6"] = DtlsLoansAdvancesUC.InterestCredited;
                                row["SchCol7"] = DtlsLoansAdvancesUC.ClosingBalance;
                                row["SchCol8"] = DtlsLoansAdvancesUC.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Vehicle rows put the acquisition cost in SchCol4 before the date in
                        // SchCol5. This is the reverse of the property rows, where the date comes
                        // before the cost.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson DtlsVehiclestransportUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsVehiclestransportUC";
                                row["SchCol1"] = DtlsVehiclestransportUC.AssetParticulars;
                                row["SchCol2"] = DtlsVehiclestransportUC.AssetParticularsOthers;
                                row["SchCol3"] = DtlsVehiclestransportUC.RegNumVehicle;
                                row["SchCol4"] = DtlsVehiclestransportUC.AcquisitionCost;
                                if ( Information.IsDate( (object)DtlsVehiclestransportUC.AcquisitionDate ) )
                                    row["SchCol5"] = (object)Conversions.ToDate( DtlsVehiclestransportUC.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                                row["SchCol6"] = DtlsVehiclestransportUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Jewellery and collection rows follow the vehicle layout, with Quantity
                        // in SchCol3 where vehicles keep the registration number. The date is
                        // again in SchCol5 and the purpose in SchCol6.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson DtlsJewelleryArchCollectionsUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsJewelleryArchCollectionsUC";
                                row["SchCol1"] = DtlsJewelleryArchCollectionsUC.AssetParticulars;
                                row["SchCol2"] = DtlsJewelleryArchCollectionsUC.AssetParticularsOthers;
                                row["SchCol3"] = DtlsJewelleryArchCollectionsUC.Quantity;
                                row["SchCol4"] = DtlsJewelleryArchCollectionsUC.AcquisitionCost;
                                if ( Information.IsDate( (object)DtlsJewelleryArchCollectionsUC.AcquisitionDate ) )
                                    row["SchCol5"] = (object)Conversions.ToDate( DtlsJewelleryArchCollectionsUC.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                                row["SchCol6"] = DtlsJewelleryArchCollectionsUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                        // Liability rows end the unlisted-company part and mirror the
                        // loans-and-advances layout column for column.
                        if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC ) )
                        {
                            foreach ( Sch_AL.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson DtlsLiabilitiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC )
                            {
                                DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["SchType"] = "AL";
                                row["SchName"] = "DtlsLiabilitiesUC";
                                row["SchCol1"] = DtlsLiabilitiesUC.PersonName;
                                row["SchCol2"] = DtlsLiabilitiesUC.PAN;
                                row["SchCol3"] = DtlsLiabilitiesUC.OpeningBalance;
                                row["SchCol4"] = DtlsLiabilitiesUC.AmountReceived;
                                row["SchCol5"] = DtlsLiabilitiesUC.AmountPaid;
                                row["SchCol6"] = DtlsLiabilitiesUC.InterestCredited;
                                row["SchCol7"] = DtlsLiabilitiesUC.ClosingBalance;
                                row["SchCol8"] = DtlsLiabilitiesUC.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                            }
                        }
                    }
                }

                // ==========AsstLiabilitiesStartUps=========
                if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps ) )
                {
                    // Start-up assets and liabilities. As with cell [9,1], only the exact flags
                    // "N" and "Y" change cell [10,1]. Unlike the unlisted-company section, a
                    // missing start-up section sets the cell to No in the else branch at the end.
                    if ( Operators.CompareString( ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "N", false ) == 0 )
                        this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                    else if ( Operators.CompareString( ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "Y", false ) == 0 )
                        this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "Yes";
                    // Start-up property rows extend the five-column unlisted layout with a
                    // transfer flag in SchCol6 and a transfer date in SchCol7. The transfer date
                    // is filled only when it parses.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson DtlsBldLandResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsBldLandResHouseSU";
                            row["SchCol1"] = DtlsBldLandResHouseSU.Address;
                            row["SchCol2"] = DtlsBldLandResHouseSU.PinCode;
                            if ( Information.IsDate( (object)DtlsBldLandResHouseSU.AcquisitionDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsBldLandResHouseSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsBldLandResHouseSU.AcquisitionCost;
                            row["SchCol5"] = DtlsBldLandResHouseSU.Purpose;
                            row["SchCol6"] = DtlsBldLandResHouseSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsBldLandResHouseSU.TransferDate ) )
                                row["SchCol7"] = (object)Conversions.ToDate( DtlsBldLandResHouseSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Non-residential start-up property uses the same seven-column layout as the
                    // residential list and is told apart only by SchName.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps ) && !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson DtlsBldLandNotResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsBldLandNotResHouseSU";
                            row["SchCol1"] = DtlsBldLandNotResHouseSU.Address;
                            row["SchCol2"] = DtlsBldLandNotResHouseSU.PinCode;
                            if ( Information.IsDate( (object)DtlsBldLandNotResHouseSU.AcquisitionDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsBldLandNotResHouseSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsBldLandNotResHouseSU.AcquisitionCost;
                            row["SchCol5"] = DtlsBldLandNotResHouseSU.Purpose;
                            row["SchCol6"] = DtlsBldLandNotResHouseSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsBldLandNotResHouseSU.TransferDate ) )
                                row["SchCol7"] = (object)Conversions.ToDate( DtlsBldLandNotResHouseSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up loans differ from the unlisted-company loans layout. The loan date
                    // takes SchCol3 and the repayment date SchCol7, with the amounts, flag,
                    // closing balance and rate placed around them up to SchCol9.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson DtlsLoansAdvancesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsLoansAdvancesSU";
                            row["SchCol1"] = DtlsLoansAdvancesSU.PersonName;
                            row["SchCol2"] = DtlsLoansAdvancesSU.PAN;
                            // When either date fails the IsDate test, only its own column stays at
                            // the default. The amount columns after it keep their fixed positions
                            // regardless.
                            if ( Information.IsDate( (object)DtlsLoansAdvancesSU.LoansAdvancesDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsLoansAdvancesSU.LoansAdvancesDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsLoansAdvancesSU.AmtLoansAdvances;
                            row["SchCol5"] = DtlsLoansAdvancesSU.Amount;
                            row["SchCol6"] = DtlsLoansAdvancesSU.LoansAdvancesFlag;
                            if ( Information.IsDate( (object)DtlsLoansAdvancesSU.RepaymentDate ) )
                                row["SchCol7"] = (object)Conversions.ToDate( DtlsLoansAdvancesSU.RepaymentDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol8"] = DtlsLoansAdvancesSU.ClosingBalance;
                            row["SchCol9"] = DtlsLoansAdvancesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up capital contribution rows insert the contribution date at SchCol3.
                    // This shifts the amounts one column later than the unlisted-company
                    // contribution rows, so the closing balance is still in SchCol7 only because
                    // this list has no opening balance.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson DtlsCapitalContributionSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsCapitalContributionSU";
                            row["SchCol1"] = DtlsCapitalContributionSU.EntityName;
                            row["SchCol2"] = DtlsCapitalContributionSU.PAN;
                            if ( Information.IsDate( (object)DtlsCapitalContributionSU.CapitalContributionDate ) )
                                row["SchCol3"] = (object)Conversions.ToDate( DtlsCapitalContributionSU.CapitalContributionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol4"] = DtlsCapitalContributionSU.AmtContribution;
                            row["SchCol5"] = DtlsCapitalContributionSU.AmtWithdrawn;
                            row["SchCol6"] = DtlsCapitalContributionSU.AmtprofitLossDividend;
                            row["SchCol7"] = DtlsCapitalContributionSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up share acquisition rows use ten columns: entity, PAN, type and its
                    // free-text alternative, number acquired, cost, acquisition date in SchCol7,
                    // transfer flag, transfer date in SchCol9 and closing balance.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson DtlsAcqustSharesSecuritiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsAcqustSharesSecuritiesSU";
                            row["SchCol1"] = DtlsAcqustSharesSecuritiesSU.EntityCompanyName;
                            row["SchCol2"] = DtlsAcqustSharesSecuritiesSU.PAN;
                            row["SchCol3"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesType;
                            row["SchCol4"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers;
                            row["SchCol5"] = DtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq;
                            row["SchCol6"] = DtlsAcqustSharesSecuritiesSU.AcquisitionCost;
                            if ( Information.IsDate( (object)DtlsAcqustSharesSecuritiesSU.AcquisitionDate ) )
                                row["SchCol7"] = (object)Conversions.ToDate( DtlsAcqustSharesSecuritiesSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol8"] = DtlsAcqustSharesSecuritiesSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsAcqustSharesSecuritiesSU.TransferDate ) )
                                row["SchCol9"] = (object)Conversions.ToDate( DtlsAcqustSharesSecuritiesSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol10"] = DtlsAcqustSharesSecuritiesSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up vehicle rows keep the unlisted-company vehicle layout in SchCol1 to
                    // SchCol6 and append the transfer flag and transfer date in SchCol7 and
                    // SchCol8.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson DtlsVehiclestransportSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsVehiclestransportSU";
                            row["SchCol1"] = DtlsVehiclestransportSU.AssetParticulars;
                            row["SchCol2"] = DtlsVehiclestransportSU.AssetParticularsOthers;
                            row["SchCol3"] = DtlsVehiclestransportSU.RegNumVehicle;
                            row["SchCol4"] = DtlsVehiclestransportSU.AcquisitionCost;
                            if ( Information.IsDate( (object)DtlsVehiclestransportSU.AcquisitionDate ) )
                                row["SchCol5"] = (object)Conversions.ToDate( DtlsVehiclestransportSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol6"] = DtlsVehiclestransportSU.Purpose;
                            row["SchCol7"] = DtlsVehiclestransportSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsVehiclestransportSU.TransferDate ) )
                                row["SchCol8"] = (object)Conversions.ToDate( DtlsVehiclestransportSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // This jewellery list has no AssetParticularsOthers field, so quantity, cost
                    // and acquisition date sit in SchCol2 to SchCol4, one column earlier than in
                    // the archaeological list below. The closing balance ends up in SchCol8.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson DtlsJewelleryAcquiredSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsJewelleryAcquiredSU";
                            row["SchCol1"] = DtlsJewelleryAcquiredSU.AssetParticulars;
                            row["SchCol2"] = DtlsJewelleryAcquiredSU.Quantity;
                            row["SchCol3"] = DtlsJewelleryAcquiredSU.AcquisitionCost;
                            if ( Information.IsDate( (object)DtlsJewelleryAcquiredSU.AcquisitionDate ) )
                                row["SchCol4"] = (object)Conversions.ToDate( DtlsJewelleryAcquiredSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol5"] = DtlsJewelleryAcquiredSU.Purpose;
                            row["SchCol6"] = DtlsJewelleryAcquiredSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsJewelleryAcquiredSU.TransferDate ) )
                                row["SchCol7"] = (object)Conversions.ToDate( DtlsJewelleryAcquiredSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol8"] = DtlsJewelleryAcquiredSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Archaeological collection rows keep the free-text particulars in SchCol2, so
                    // every later field sits one column to the right of the jewellery rows, ending
                    // with the closing balance in SchCol9.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson DtlsArchaeologicalCollctSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsArchaeologicalCollctSU";
                            row["SchCol1"] = DtlsArchaeologicalCollctSU.AssetParticulars;
                            row["SchCol2"] = DtlsArchaeologicalCollctSU.AssetParticularsOthers;
                            row["SchCol3"] = DtlsArchaeologicalCollctSU.Quantity;
                            row["SchCol4"] = DtlsArchaeologicalCollctSU.AcquisitionCost;
                            if ( Information.IsDate( (object)DtlsArchaeologicalCollctSU.AcquisitionDate ) )
                                row["SchCol5"] = (object)Conversions.ToDate( DtlsArchaeologicalCollctSU.AcquisitionDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol6"] = DtlsArchaeologicalCollctSU.Purpose;
                            row["SchCol7"] = DtlsArchaeologicalCollctSU.TransferFlag;
                            if ( Information.IsDate( (object)DtlsArchaeologicalCollctSU.TransferDate ) )
                                row["SchCol8"] = (object)Conversions.ToDate( DtlsArchaeologicalCollctSU.TransferDate ).ToString( "dd/MM/yyyy" );
                            row["SchCol9"] = DtlsArchaeologicalCollctSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                    // Start-up liability rows repeat the eight-column liability layout of the
                    // unlisted-company section, distinguished only by SchName.
                    if ( !Information.IsNothing( (object)ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU ) )
                    {
                        foreach ( Sch_AL.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson DtlsLiabilitiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU )
                        {
                            DataRow row = TPITRMod1.dtScheduleSH_AL.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["SchType"] = "AL";
                            row["SchName"] = "DtlsLiabilitiesSU";
                            row["SchCol1"] = DtlsLiabilitiesSU.PersonName;
                            row["SchCol2"] = DtlsLiabilitiesSU.PAN;
                            row["SchCol3"] = DtlsLiabilitiesSU.OpeningBalance;
                            row["SchCol4"] = DtlsLiabilitiesSU.AmountReceived;
                            row["SchCol5"] = DtlsLiabilitiesSU.AmountPaid;
                            row["SchCol6"] = DtlsLiabilitiesSU.InterestCredited;
                            row["SchCol7"] = DtlsLiabilitiesSU.ClosingBalance;
                            row["SchCol8"] = DtlsLiabilitiesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add( row );
                        }
                    }
                }
                else
                {
                    // Runs when ScheduleAL exists but has no start-up section, and forces cell
                    // [10,1] to No. The unlisted-company cell [9,1] gets no such default, and when
                    // ScheduleAL itself is null neither cell is touched.
                    this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                }
            }

        }
        #endregion
    }
}
