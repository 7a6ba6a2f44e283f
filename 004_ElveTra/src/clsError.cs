/*
 * Shows and logs errors held in the Visual Basic Err object, either in a message box or as an
 * appended line in a text log in the startup folder.
 */
using Microsoft.VisualBasic;
using System.Windows.Forms;

namespace ElveTra
{
    public class ClsError

    {
        public static bool blnConnect = true;
        public ClsError()
        {
        }


        public static void ReportErrors()
        {
            // This one error number gets a fixed message. Every other error shows its number and
            // description.
            if (Information.Err().Number == -2147217887)
            {
                Interaction.MsgBox("You have enter maximum Data provided in Data Base size");

            }
            else
            {
                short Response = (short)Interaction.MsgBox(Information.Err().Number + " " + Information.Err().Description, MsgBoxStyle.Exclamation, "TaxPro IT - Error");
            }

        }


        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoOptimization | System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public static object LogError(ref string strProcName)
        {

             string strDirectory = Application.StartupPath + @"\TPIT ErrorLog.txt";

            object stackTrace = null;

            // Takes file number 1, which must not already be open. Append mode keeps earlier log
            // lines.
            FileSystem.FileOpen(1, strDirectory, OpenMode.Append);
            string strError = Information.Err().Number + ": " + Information.Err().Description;

            //Write the date and time, procedure name and error as a comma-delimited list.
            FileSystem.WriteLine(1, DateAndTime.Now, strProcName, strError);
            FileSystem.FileClose(1);


            // The returned value is always null.
            return stackTrace;
        }






    }
}
