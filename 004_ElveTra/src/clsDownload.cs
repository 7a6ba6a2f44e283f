/*
 * Replaces chromedriver.exe in the application folder with a fresh copy taken from a downloaded
 * zip. Constructing clsDownload first moves the current driver aside and deletes any leftover zip.
 * ChromeDownload then downloads the zip and extracts it.
 */
using System.IO;
using System.IO.Compression;
using System.Net;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public class clsDownload

    {

        /// <summary>
        /// Deletes an earlier chromedriverOld.exe first, because RenameFile fails when the target
        /// name exists. Moving the current driver aside lets the later extraction write the new
        /// chromedriver.exe.
        /// </summary>
        public clsDownload()
        {
            if (File.Exists(Application.StartupPath + @"\chromedriver.exe"))
            {
                if (File.Exists(Application.StartupPath + @"\chromedriverOld.exe"))
                {
                    File.Delete(Application.StartupPath + @"\chromedriverOld.exe");
                }
                MyProject.Computer.FileSystem.RenameFile(Application.StartupPath + @"\chromedriver.exe", "chromedriverOld.exe");
            }

            if (File.Exists(Application.StartupPath + @"\chromedriver.zip"))
            {
                File.Delete(Application.StartupPath + @"\chromedriver.zip");
            }

        }



        public bool ChromeDownload()
        {

            WebClient Wc = new WebClient();
            Wc.DownloadFile("https://products.vendor.example/Temp/chromedriver.zip", Application.StartupPath + "\\chromedriver.zip");
            return Unzipchromedriver();


        }
        bool Unzipchromedriver()
        {
            if (File.Exists(Application.StartupPath + @"\chromedriver.zip"))
            {
                ZipFile.ExtractToDirectory(Application.StartupPath + @"\chromedriver.zip", Application.StartupPath);


            }

            // Returns true even when no zip was found to extract.
            return true;
        }


    }

}
