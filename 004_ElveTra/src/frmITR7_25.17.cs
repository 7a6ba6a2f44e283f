/*
 * Loads an ITR-7 JSON file into the form, one schedule at a time. The file text is deserialized
 * into ITR7_25MainJson. If its ITR.ITR7 section is absent, an error message is shown and nothing
 * is imported. Otherwise the return-type combo's SelectedIndexChanged handler is detached, and the
 * ITR7 object is passed by ref through a fixed sequence of Import methods, each storing its result
 * back before the next call. Schedules R, 115BBI and CYLA are imported only when the file contains
 * them.
 */
using System;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_25
    {
        /// <summary>
        /// FileName must name a readable JSON file, because neither the read nor the
        /// deserialization below is wrapped in error handling.
        /// </summary>
        private void ImportFromJSon(string FileName)
        {
            ITR7_25MainJson _JsonData = new ITR7_25MainJson();
            // The whole file is read into memory and mapped onto ITR7_25MainJson by Newtonsoft's
            // property matching.
            _JsonData = JsonConvert.DeserializeObject<ITR7_25MainJson>(System.IO.File.ReadAllText(FileName));
            // IsNothing is true for null, so a file whose ITR object has no ITR7 section stops
            // here with a message instead of reaching the import methods.
            if (Microsoft.VisualBasic.Information.IsNothing(_JsonData.ITR.ITR7))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-7 Json file.");
            }
            else
            {
                // With the handler removed, any change to cboReturnType's selection made while the
                // schedules are imported does not run cboReturnType_SelectedIndexChanged.
                cboReturnType.SelectedIndexChanged -= new EventHandler(cboReturnType_SelectedIndexChanged);
                // Each step copies ITR.ITR7 into a local, passes it by ref and writes it back. If
                // an import method assigns a new object through the ref, every later step works on
                // that object.
                ITR7_25MainJson.ITR7Json argret_JsonData = _JsonData.ITR.ITR7;
                // Part A general information is imported first, ahead of every other schedule.
                ImportSchedulePartA_GEN1(ref argret_JsonData);
                _JsonData.ITR.ITR7 = argret_JsonData;
                ITR7_25MainJson.ITR7Json argret_JsonData1 = _JsonData.ITR.ITR7;
                ImportSchedulePartA_Gen2(ref argret_JsonData1);
                _JsonData.ITR.ITR7 = argret_JsonData1;
                ITR7_25MainJson.ITR7Json argret_JsonData2 = _JsonData.ITR.ITR7;
                ImportSchedule_I_J_K(ref argret_JsonData2);
                _JsonData.ITR.ITR7 = argret_JsonData2;
                ITR7_25MainJson.ITR7Json argret_JsonData3 = _JsonData.ITR.ITR7;
                ImportSchedule_LA_ET_VC(ref argret_JsonData3);
                _JsonData.ITR.ITR7 = argret_JsonData3;
                ITR7_25MainJson.ITR7Json argret_JsonData4 = _JsonData.ITR.ITR7;
                ImportSchedule_AI_ER_EC(ref argret_JsonData4);
                _JsonData.ITR.ITR7 = argret_JsonData4;
                ITR7_25MainJson.ITR7Json argret_JsonData5 = _JsonData.ITR.ITR7;
                ImportScheduleIE_1_2_3_4(ref argret_JsonData5);
                _JsonData.ITR.ITR7 = argret_JsonData5;
                ITR7_25MainJson.ITR7Json argret_JsonData6 = _JsonData.ITR.ITR7;
                ImportScheduleHP(ref argret_JsonData6);
                _JsonData.ITR.ITR7 = argret_JsonData6;
                ITR7_25MainJson.ITR7Json argret_JsonData7 = _JsonData.ITR.ITR7;
                ImportScheduleCG(ref argret_JsonData7);
                _JsonData.ITR.ITR7 = argret_JsonData7;
                ITR7_25MainJson.ITR7Json argret_JsonData8 = _JsonData.ITR.ITR7;
                ImportScheduleA(ref argret_JsonData8);
                _JsonData.ITR.ITR7 = argret_JsonData8;
                // Schedule R is optional in the file, so ImportScheduleR is called only when
                // ITRScheduleR is non-null; a file without it skips straight to Schedule VDA.
                if (!Microsoft.VisualBasic.Information.IsNothing(_JsonData.ITR.ITR7.ITRScheduleR))
                {
                    ITR7_25MainJson.ITR7Json argret_JsonData9 = _JsonData.ITR.ITR7;
                    ImportScheduleR(ref argret_JsonData9);
                    _JsonData.ITR.ITR7 = argret_JsonData9;
                }
                ITR7_25MainJson.ITR7Json argret_JsonData10 = _JsonData.ITR.ITR7;
                ImportScheduleVDA(ref argret_JsonData10);
                _JsonData.ITR.ITR7 = argret_JsonData10;
                ITR7_25MainJson.ITR7Json argret_JsonData11 = _JsonData.ITR.ITR7;
                ImportScheduleOS(ref argret_JsonData11);
                _JsonData.ITR.ITR7 = argret_JsonData11;
                ITR7_25MainJson.ITR7Json argret_JsonData12 = _JsonData.ITR.ITR7;
                ImportScheduleOA(ref argret_JsonData12);
                _JsonData.ITR.ITR7 = argret_JsonData12;
                ITR7_25MainJson.ITR7Json argret_JsonData13 = _JsonData.ITR.ITR7;
                ImportPatA_BS(ref argret_JsonData13);
                _JsonData.ITR.ITR7 = argret_JsonData13;
                ITR7_25MainJson.ITR7Json argret_JsonData14 = _JsonData.ITR.ITR7;
                ImportScheduleBP(ref argret_JsonData14);
                _JsonData.ITR.ITR7 = argret_JsonData14;
                ITR7_25MainJson.ITR7Json argret_JsonData15 = _JsonData.ITR.ITR7;
                ImportScheduleSI(ref argret_JsonData15);
                _JsonData.ITR.ITR7 = argret_JsonData15;
                ITR7_25MainJson.ITR7Json argret_JsonData16 = _JsonData.ITR.ITR7;
                ImportSchedulePTI(ref argret_JsonData16);
                _JsonData.ITR.ITR7 = argret_JsonData16;
                ITR7_25MainJson.ITR7Json argret_JsonData17 = _JsonData.ITR.ITR7;
                ImportSchedule115TD(ref argret_JsonData17);
                _JsonData.ITR.ITR7 = argret_JsonData17;
                // Schedule 115BBI is imported only when present; when it is null, the sequence
                // continues with Schedule FSI.
                if (!Microsoft.VisualBasic.Information.IsNothing(_JsonData.ITR.ITR7.Schedule115BBI))
                {
                    ITR7_25MainJson.ITR7Json argret_JsonData18 = _JsonData.ITR.ITR7;
                    ImportSchedule115BBI(ref argret_JsonData18);
                    _JsonData.ITR.ITR7 = argret_JsonData18;
                }
                ITR7_25MainJson.ITR7Json argret_JsonData19 = _JsonData.ITR.ITR7;
                ImportScheduleFSI(ref argret_JsonData19);
                _JsonData.ITR.ITR7 = argret_JsonData19;
                ITR7_25MainJson.ITR7Json argret_JsonData20 = _JsonData.ITR.ITR7;
                ImportSchedule_TR1_FA(ref argret_JsonData20);
                _JsonData.ITR.ITR7 = argret_JsonData20;
                ITR7_25MainJson.ITR7Json argret_JsonData21 = _JsonData.ITR.ITR7;
                ImportScheduleSH(ref argret_JsonData21);
                _JsonData.ITR.ITR7 = argret_JsonData21;
                ITR7_25MainJson.ITR7Json argret_JsonData22 = _JsonData.ITR.ITR7;
                ImportScheduleBTI_BTII(ref argret_JsonData22);
                _JsonData.ITR.ITR7 = argret_JsonData22;
                ITR7_25MainJson.ITR7Json argret_JsonData23 = _JsonData.ITR.ITR7;
                ImportSchedule_IT_TDS2_TDS3_TCS(ref argret_JsonData23);
                _JsonData.ITR.ITR7 = argret_JsonData23;
                ITR7_25MainJson.ITR7Json argret_JsonData24 = _JsonData.ITR.ITR7;
                // Verification is imported after all mandatory schedules, and the optional CYLA
                // schedule is the last step.
                ImportVerification(ref argret_JsonData24);
                _JsonData.ITR.ITR7 = argret_JsonData24;
                // ScheduleCYLA is checked for null the same way as R and 115BBI, so files that
                // omit it still finish the import without calling ImportScheduleCYLA.
                if (!Microsoft.VisualBasic.Information.IsNothing(_JsonData.ITR.ITR7.ScheduleCYLA))
                {
                    ITR7_25MainJson.ITR7Json argret_JsonData25 = _JsonData.ITR.ITR7;
                    ImportScheduleCYLA(ref argret_JsonData25);
                    _JsonData.ITR.ITR7 = argret_JsonData25;
                }
            }
        }
    }
}
