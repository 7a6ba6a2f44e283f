/*
 * Saves one return's data in steps chosen by the assessment-year string in TPITRMod1.strAY. Each
 * branch first calls a general-info save, keeps the number it returns in lnAssNo, and passes that
 * number to every later save in the same branch. The 2025-26 and 2024-25 branches also run
 * balance-sheet and profit-and-loss saves picked by ITRName.
 */
using System;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Starts at 0 and is only set by a matched year branch, so after an unmatched year it
        /// keeps its previous value.
        /// </summary>
        public long lnAssNo;
        public clsSaveData()
        {
        }

        /// <summary>
        /// ITRName is passed to every section save unchanged and is compared only against "6", "5"
        /// and "3".
        /// </summary>
        public void SaveToDataBase(string ITRName)
        {
            // Comparison is exact and case-sensitive; any other year, including null, writes
            // nothing.
            if (TPITRMod1.strAY == "2026-27")
            {
                // Must run before the other saves, since its result is the number they all
                // receive.
                lnAssNo = SaveGeneralInfo2026(ITRName);
                // Unlike the older branches, this one has no house-property save and no ITRName
                // switch.
                SaveSalary2026(ITRName, lnAssNo);
                SaveOS2026(ITRName, lnAssNo);
                SaveBP2026(ITRName, lnAssNo);
                SaveDeductionVIA2026(ITRName, lnAssNo);
                SaveTDS_TCS2026(ITRName, lnAssNo);
                SaveAdv_SATaxDetails2026(ITRName, lnAssNo);
                SaveInterest2026(ITRName, lnAssNo);
                SaveIncomeHead2026(ITRName, lnAssNo);
            }
            else if (TPITRMod1.strAY == "2025-26")
            {
                lnAssNo = SaveGeneralInfo2025(ITRName);
                SaveSalary2025(ITRName, lnAssNo);
                SaveHouseProperty2025(ITRName, lnAssNo);
                SaveOS2025(ITRName, lnAssNo);
                SaveBP2025(ITRName, lnAssNo);
                SaveDeductionVIA2025(ITRName, lnAssNo);
                SaveTDS_TCS2025(ITRName, lnAssNo);
                SaveAdv_SATaxDetails2025(ITRName, lnAssNo);
                SaveInterest2025(ITRName, lnAssNo);
                SaveIncomeHead2025(ITRName, lnAssNo);

                // Any ITRName other than "6", "5" or "3" skips these saves without error.
                switch (ITRName)
                {
                    case "6":
                        SaveBSCompany25(Convert.ToString(lnAssNo));
                        SavePLCompany25(Convert.ToString(lnAssNo));

                        break;
                    case "5":
                        SaveBSFirm25(Convert.ToString(lnAssNo));
                        SavePLFirm25(Convert.ToString(lnAssNo));

                        break;
                    case "3":
                        SaveBSIndOrHUF25(Convert.ToString(lnAssNo));
                        // Takes the number as a long, while the other calls here get
                        // Convert.ToString of it, for example 1234 becomes "1234".
                        SavePLIndOrHUF25(lnAssNo);
                        break;
                }
            }
            else if (TPITRMod1.strAY == "2024-25")
            {
                lnAssNo = SaveGeneralInfo2024(ITRName);
                SaveSalary2024(ITRName, lnAssNo);
                SaveHouseProperty2024(ITRName, lnAssNo);
                SaveOS2024(ITRName, lnAssNo);
                SaveBP2024(ITRName, lnAssNo);
                SaveDeductionVIA2024(ITRName, lnAssNo);
                SaveTDS_TCS2024(ITRName, lnAssNo);
                SaveAdv_SATaxDetails2024(ITRName, lnAssNo);
                SaveInterest2024(ITRName, lnAssNo);
                SaveIncomeHead2024(ITRName, lnAssNo);

                // Same ITRName dispatch as 2025-26, calling the 24-suffixed methods.
                switch (ITRName)
                {
                    case "6":
                        SaveBSCompany24(Convert.ToString(lnAssNo));
                        SavePLCompany24(Convert.ToString(lnAssNo));
                        break;
                    case "5":
                        SaveBSFirm24(Convert.ToString(lnAssNo));
                        SavePLFirm24(Convert.ToString(lnAssNo));

                        break;
                    case "3":
                        SaveBSIndOrHUF24(Convert.ToString(lnAssNo));
                        SavePLIndOrHUF24(lnAssNo);
                        break;
                }
            }
        }
    }
}
