/*
 * Stores files as binary rows in a SaveFiles table keyed by the current assessee number, AY and a
 * description, reads them back into temp files, and splits capital-gains income and tax into
 * 'normal' and 'pass' parts. clsSaveXMLtoDB works through shared state in TPITRMod1: blnIsMySql
 * chooses between SQL Server and MySQL, and the matching shared connection is opened on demand. A
 * read leaves the temp file's path in sFilePath, and OpenPDFFile can open that file and then
 * delete it. clsScheduleSI keeps its results in public fields, and each Display method sets the
 * fields for one rate band.
 */
using System;
using System.IO;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public class clsSaveXMLtoDB
{
    /// <summary>
    /// Path of the last temp file made by ConvertByteToAnyfile; it is updated even when no bytes
    /// get written.
    /// </summary>
    public string sFilePath;

    /// <summary>
    /// OpenDBfiles sets this false when no row is found; only the constructor sets it true, so a
    /// reused instance keeps reporting false after a miss.
    /// </summary>
    public bool isfileAvailable;

    public clsSaveXMLtoDB()
    {
        isfileAvailable = true;
    }

    /// <summary>
    /// Reads the whole file into a byte array returned as object, which callers cast back to
    /// byte[]; files of 2 GB or more fail in Convert.ToInt32.
    /// </summary>
    public object ConvertFileToByte(string filepath)
    {
        FileStream fs = File.OpenRead(filepath);
        byte[] byt = new BinaryReader(fs).ReadBytes(Convert.ToInt32(fs.Length));
        fs.Close();
        return byt;
    }

    /// <summary>
    /// Creates an empty temp file, renames it to carry the given extension (tmpA1.tmp with "pdf"
    /// becomes tmpA1.pdf) and writes the buffer there. With a null buffer, the renamed empty file
    /// remains and null is returned. File.Move throws if a file with the new name already exists.
    /// </summary>
    public object ConvertByteToAnyfile(byte[] Buffer, string extension)
    {
        sFilePath = Path.GetTempFileName();
        File.Move(sFilePath, Path.ChangeExtension(sFilePath, extension));
        sFilePath = Path.ChangeExtension(sFilePath, extension);
        object ConvertByteToAnyfileRet = default;
        if (Buffer != null)
        {
            File.WriteAllBytes(sFilePath, Buffer);
            ConvertByteToAnyfileRet = sFilePath;
        }

        return ConvertByteToAnyfileRet;
    }

    /// <summary>
    /// Starts the path as a process and blocks the calling thread until that process exits, then
    /// deletes the file; a failed delete is silently ignored, so the file can remain.
    /// </summary>
    public void OpenPDFFile(object sFilePath)
    {
        using (var sPDF = new Process())
        {
            sPDF.StartInfo = new ProcessStartInfo(Conversions.ToString(sFilePath));
            sPDF.Start();
            sPDF.WaitForExit();
            try
            {
                File.Delete(Conversions.ToString(sFilePath));
            }
            catch (Exception ex)
            {
            }
        }
    }

    /// <summary>
    /// Replaces the stored file for this key by deleting any row with the same assessee, AY and
    /// description and then inserting the file's bytes. The two statements run separately, so if
    /// reading the file or the insert throws, the key is left with no row. Exceptions are not
    /// caught, the connection stays open, and the result is true whenever the method returns.
    /// </summary>
    public object savefilestoDB(string Description, string Selectedfilename)
    {
        object savefilestoDBRet = default;
        if (TPITRMod1.blnIsMySql == false)
        {
            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPIT.Open();
            }

            TPITRMod1.strsql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;";
            var sqlDelComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            sqlDelComm.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            // AY is upper-cased in every query, so saves and reads match whatever the case of
            // strAY.
            sqlDelComm.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
            sqlDelComm.Parameters.AddWithValue("@Description", Description);
            sqlDelComm.ExecuteNonQuery();
            var b = (byte[])ConvertFileToByte(Selectedfilename);
            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPIT.Open();
            }

            TPITRMod1.strsql = "Insert into [SaveFiles] (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)";
            var sqlComm = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            sqlComm.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            sqlComm.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
            sqlComm.Parameters.AddWithValue("@Description", Description);
            sqlComm.Parameters.AddWithValue("@SavedFile", b);
            sqlComm.ExecuteNonQuery();
            savefilestoDBRet = true;
        }
        else
        {
            // The MySQL branch runs the same delete and insert on cnTPITMysql; only the
            // unbracketed table name differs.
            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPITMysql.Open();
            }

            TPITRMod1.strsql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;";
            var mySqlDelComm = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
            mySqlDelComm.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            mySqlDelComm.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
            mySqlDelComm.Parameters.AddWithValue("@Description", Description);
            mySqlDelComm.ExecuteNonQuery();
            var b = (byte[])ConvertFileToByte(Selectedfilename);
            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPITMysql.Open();
            }

            TPITRMod1.strsql = "Insert into SaveFiles (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)";
            var mySqlComm = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
            mySqlComm.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            mySqlComm.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
            mySqlComm.Parameters.AddWithValue("@Description", Description);
            mySqlComm.Parameters.AddWithValue("@SavedFile", b);
            mySqlComm.ExecuteNonQuery();
            savefilestoDBRet = true;
        }

        return savefilestoDBRet;
    }

    /// <summary>
    /// Fetches the saved bytes for this key and writes them to a temp file with the given
    /// extension, leaving the path in sFilePath; the return value of ConvertByteToAnyfile is
    /// dropped. When no row matches, ExecuteScalar gives null and only isfileAvailable changes.
    /// Unlike savefilestoDB, this closes the shared connection afterwards.
    /// </summary>
    public void OpenDBfiles(string Description, string extension)
    {
        byte[] b;
        if (TPITRMod1.blnIsMySql == false)
        {
            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPIT.Open();
            }

            using (var cmd = new SqlCommand("Select Top 1 SavedFile From SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", TPITRMod1.cnTPIT))
            {
                cmd.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
                cmd.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
                cmd.Parameters.AddWithValue("@Description", Description);
                b = (byte[])cmd.ExecuteScalar();
            }
            TPITRMod1.cnTPIT.Close();
            if (b == null)
                isfileAvailable = false;
            else
                ConvertByteToAnyfile(b, extension);
        }
        else
        {
            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPITMysql.Open();
            }

            // Without TOP 1, ExecuteScalar still reads only the first column of the first row, so
            // duplicate rows still yield one value.
            using (var mycmd = new MySql.Data.MySqlClient.MySqlCommand("Select SavedFile from SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", TPITRMod1.cnTPITMysql))
            {
                mycmd.Parameters.AddWithValue("@AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
                mycmd.Parameters.AddWithValue("@AY", TPITRMod1.strAY.ToUpper());
                mycmd.Parameters.AddWithValue("@Description", Description);
                b = (byte[])mycmd.ExecuteScalar();
            }
            TPITRMod1.cnTPITMysql.Close();
            if (b == null)
                isfileAvailable = false;
            else
                ConvertByteToAnyfile(b, extension);
        }
    }
}

/// <summary>
/// Each Display method divides one capital-gains band into a normal part and a pass part and
/// prorates the taxable amount and the tax between them. Most fields are written only inside the
/// positive-tax branch, so earlier values survive a call whose tax or taxable argument is zero or
/// negative.
/// </summary>
public class clsScheduleSI
{

    public double dblNormalIncSTCG15;
    public double dblTaxonNormalSTCG15;
    public double dblTaxOnPassSTCG15;
    public double dblTaxableNormalIncSTCG15;
    public double dblTaxablePassSTCG15;

    public double dblAllowableIncLTCG10;
    public double dblTaxOnPassLTCG10;
    public double dblTaxableNormalIncLTCG10;
    public double dblTaxablePassLTCG10;
    public double dblTaxonNormalLTCG10;

    public double dblNormalIncLTCG20;
    public double dblTaxonNormalLTCG20;
    public double dblTaxOnPassLTCG20;
    public double dblTaxableNormalIncLTCG20;
    public double dblTaxablePassLTCG20;

    public double dblNormalIncLTCG112A;
    public double dblTaxonNormalLTCG112A;
    public double dblTaxOnPassLTCG112A;
    public double dblTaxableNormalIncLTCG112A;
    public double dblTaxablePassLTCG112A;

    public clsScheduleSI()
    {
    }

    public void LTCG10Display(double dblTotLTCG10, double dblNormalLTCG, double dblLTCG112A, double dblLTCGPTI10, double dblTaxableNormalLTCG)
    {
        // Allowable income is the 10% total less the 112A amount, floored at zero: 500000 and
        // 100000 give 400000.
        dblAllowableIncLTCG10 = dblTotLTCG10 - dblLTCG112A;
        if (dblAllowableIncLTCG10 < 0)
            dblAllowableIncLTCG10 = 0d;
        // The total is reduced in the same way only when both values are positive, and only in
        // this local copy, which then serves as the ratio's denominator.
        if (dblTotLTCG10 > 0d & dblLTCG112A > 0d)
            dblTotLTCG10 = dblTotLTCG10 - dblLTCG112A;
        // The *100 and /100 cancel, leaving taxable divided by total; a total of 0 gives Infinity
        // or NaN in double arithmetic rather than an exception.
        double dblpertaxLTCG10 = dblTaxableNormalLTCG * 100 / dblTotLTCG10 / 100;
        if (dblTaxableNormalLTCG > 0d)
        {
            // Both fields receive the same value. Continuing with 400000 and 200000 taxable: the
            // ratio is 0.5, each field is 100000, tax on normal is 10000 and tax on pass is
            // round(20000) - 10000 = 10000.
            dblTaxableNormalIncLTCG10 = Math.Round(dblTaxableNormalLTCG * dblpertaxLTCG10);
            dblTaxablePassLTCG10 = Math.Round(dblTaxableNormalLTCG * dblpertaxLTCG10);
            dblTaxonNormalLTCG10 = Math.Round(dblTaxableNormalIncLTCG10 * 0.1);
            dblTaxOnPassLTCG10 = Math.Round(dblTaxableNormalLTCG * 0.1) - dblTaxonNormalLTCG10;
        }
    }

    public void LTCG112ADisplay(double dblTotLTCG112A, double dblTaxableLTCG112A, double dblLtcg112APass, double dblTaxOnLtcg112A)
    {
        // Ratio of taxable to total gains for this band, applied to both the normal and pass parts
        // below.
        double dblpertaxLTCG112A = dblTaxableLTCG112A * 100 / dblTotLTCG112A / 100;
        // Normal income is whatever the pass amount leaves of the total, or zero when pass covers
        // it all.
        if (dblLtcg112APass >= dblTotLTCG112A)
            dblNormalIncLTCG112A = 0d;
        else if (dblTotLTCG112A > dblLtcg112APass)
            dblNormalIncLTCG112A = dblTotLTCG112A - dblLtcg112APass;
        else
            dblNormalIncLTCG112A = dblTotLTCG112A;
        if (dblTaxOnLtcg112A > 0d)
        {
            // Example: total 300000, taxable 200000, pass 100000, tax 20000 give a ratio of
            // 0.6667, normal 200000, taxable normal 133333, taxable pass 66667, tax on normal
            // 13333 and tax on pass 6667. Math.Round rounds halves to even, so 2.5 becomes 2.
            dblTaxableNormalIncLTCG112A = Math.Round(dblNormalIncLTCG112A * dblpertaxLTCG112A);
            dblTaxablePassLTCG112A = Math.Round(dblLtcg112APass * dblpertaxLTCG112A);
            dblTaxonNormalLTCG112A = Math.Round(dblTaxableNormalIncLTCG112A * 0.1);
            // Pass tax is the remainder, so normal and pass tax always add up to the tax passed
            // in.
            dblTaxOnPassLTCG112A = dblTaxOnLtcg112A - dblTaxonNormalLTCG112A;
        }
    }

    public void LTCG20Display(double dblTotLTCG20, double dblTaxableLTCG20, double dblLtcgPass, double dblTaxOnLtcg)
    {
        double dblpertaxLTCG20 = dblTaxableLTCG20 * 100 / dblTotLTCG20 / 100;
        // Unlike the 112A method, when pass equals or exceeds the total, normal income becomes the
        // whole total rather than zero; a negative total is then floored at zero.
        if (dblTotLTCG20 > dblLtcgPass)
            dblNormalIncLTCG20 = dblTotLTCG20 - dblLtcgPass;
        else
            dblNormalIncLTCG20 = dblTotLTCG20;
        if (dblNormalIncLTCG20 < 0d)
            dblNormalIncLTCG20 = 0d;
        if (dblTaxOnLtcg > 0d)
        {
            // Example: total 100000, taxable 80000, pass 40000, tax 16000 give a ratio of 0.8,
            // normal 60000, taxable normal 48000, taxable pass 32000, tax on normal 9600 and tax
            // on pass 6400.
            dblTaxableNormalIncLTCG20 = Math.Round(dblNormalIncLTCG20 * dblpertaxLTCG20);
            dblTaxablePassLTCG20 = Math.Round(dblLtcgPass * dblpertaxLTCG20);
            dblTaxonNormalLTCG20 = Math.Round(dblTaxableNormalIncLTCG20 * 0.2);
            dblTaxOnPassLTCG20 = dblTaxOnLtcg - dblTaxonNormalLTCG20;
        }
    }

    public void STCG15Display(double dblTotSTCG15, double dblTaxableSTCG15, double dblstcgPass, double dblTaxOnstcg)
    {
        // Same split as the 20% band, with 15% applied to the normal part.
        var dblpertaxSTCG15 = dblTaxableSTCG15 * 100 / dblTotSTCG15 / 100;
        if (dblTotSTCG15 > dblstcgPass)
            dblNormalIncSTCG15 = dblTotSTCG15 - dblstcgPass;
        else
            dblNormalIncSTCG15 = dblTotSTCG15;
        if (dblNormalIncSTCG15 < 0d)
            dblNormalIncSTCG15 = 0d;
        if (dblTaxOnstcg > 0d)
        {
            // Example: total 200000, taxable 150000, pass 50000, tax 22500 give a ratio of 0.75,
            // normal 150000, taxable normal 112500, taxable pass 37500, tax on normal 16875 and
            // tax on pass 5625.
            dblTaxableNormalIncSTCG15 = Math.Round(dblNormalIncSTCG15 * dblpertaxSTCG15);
            dblTaxablePassSTCG15 = Math.Round(dblstcgPass * dblpertaxSTCG15);
            dblTaxonNormalSTCG15 = Math.Round(dblTaxableNormalIncSTCG15 * 0.15);
            dblTaxOnPassSTCG15 = dblTaxOnstcg - dblTaxonNormalSTCG15;
        }
    }
}
