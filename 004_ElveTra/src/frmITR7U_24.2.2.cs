/*
 * Builds the return as a nested object tree, fills in its creation info and form header, and then
 * passes the ITR7 section by reference through a fixed chain of schedule builders. It then
 * serializes the whole tree with a custom double converter and writes the text to strFileName. The
 * file is always written first. After that, the method returns true when blnSaveReturn is set;
 * otherwise it hands the written path to TPITRMod1.ConvertJSONToString with 7 and returns false.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24
    {
        bool GenerateJSon(string strFileName)
        {
            bool blnReturn = false;
            ITR7U_24MainJson objITR7U_24MainJson = new ITR7U_24MainJson();
            // Each nested level is created before its children are assigned, because every later
            // assignment goes through the level above it.
            objITR7U_24MainJson.ITR = new ITR7U_24MainJson.ITRJson();
            objITR7U_24MainJson.ITR.ITR7 = new ITR7U_24MainJson.ITR7Json();
            objITR7U_24MainJson.ITR.ITR7.CreationInfo = new ITR7U_24MainJson.ITR7Json.CreationInfoJson();
            objITR7U_24MainJson.ITR.ITR7.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            objITR7U_24MainJson.ITR.ITR7.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            objITR7U_24MainJson.ITR.ITR7.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            objITR7U_24MainJson.ITR.ITR7.CreationInfo.JSONCreationDate = DateTime.Today.ToString("yyyy-MM-dd");
            // A blank or whitespace-only city falls back to "Delhi", so IntermediaryCity is never
            // left empty.
            if (Strings.Trim(txtIntermediaryCity.Text) != "")
                objITR7U_24MainJson.ITR.ITR7.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            else
                objITR7U_24MainJson.ITR.ITR7.CreationInfo.IntermediaryCity = "Delhi";
            objITR7U_24MainJson.ITR.ITR7.CreationInfo.Digest = "-";
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7 = new ITR7U_24MainJson.ITR7Json.Form_ITR7Json();
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7.FormName = "ITR-7";
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7.Description = "Enter details of IT return form";
            // Takes the first four characters of strAY; a value shorter than four characters is
            // used whole.
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7.SchemaVer = "Ver1.0";
            objITR7U_24MainJson.ITR.ITR7.Form_ITR7.FormVer = "Ver1.0";

            // Every builder receives this local by ref, so any of them may replace the instance;
            // that is why it is copied back into the tree once the chain ends.
            ITR7U_24MainJson.ITR7Json objITR7 = objITR7U_24MainJson.ITR.ITR7;
            GeneratePartA_GEN1(ref objITR7);
            GeneratePartA_GEN2(ref objITR7);
            GenerateSchedule_I_D_J(ref objITR7);
            GeneratePatA_BS(ref objITR7);
            GenerateSchedule_R(ref objITR7);
            GenerateSchedule_LA_ET_VC(ref objITR7);
            GenerateSchedule_AI_ER_EC(ref objITR7);
            GenerateSchedule_A(ref objITR7);
            GenerteScheduleIE_1_2_3_4(ref objITR7);
            GenerteScheduleHP(ref objITR7);
            GenerteScheduleCG(ref objITR7);
            GenerateScheduleVDA(ref objITR7);
            GenerateScheduleOS(ref objITR7);
            GenerateScheduleOA(ref objITR7);
            GenerateScheduleBP(ref objITR7);
            GenerateScheduleCYLA(ref objITR7);
            GenerateSchedulePTI(ref objITR7);
            GenerateSchedule115TD_SI(ref objITR7);
            GenerateSchedule115BBI(ref objITR7);
            GenerateScheduleFSI(ref objITR7);
            GenerateSchedule_TR1_FA(ref objITR7);
            GenerateScheduleSH(ref objITR7);
            GenerteScheduleBTI_BTII(ref objITR7);
            GenerateSchedule_IT_TDS2_TDS3_TCS(ref objITR7);
            Verification(ref objITR7);
            GenerateITRU(ref objITR7);
            objITR7U_24MainJson.ITR.ITR7 = objITR7;
            DoubleFormatConverter doubleFormatConverter = new DoubleFormatConverter();
            // DoubleFormatConverter is passed to the serializer alongside its default handling, so
            // the converter decides how the values it accepts are written.
            string jsonString = JsonConvert.SerializeObject(objITR7U_24MainJson, new JsonConverter[] { doubleFormatConverter });
            System.IO.File.WriteAllText(strFileName, jsonString);

            // Conversion runs only when blnSaveReturn is false, and such a call returns false even
            // though the file has already been written.
            if (!blnSaveReturn)
                TPITRMod1.ConvertJSONToString(strFileName, 7);
            else
                blnReturn = true;

            return blnReturn;
        }
    }
}
