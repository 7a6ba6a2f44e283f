/*
 * Sets up the ITR 1 return form for one assessment year. It titles the window from that year's
 * description, loads the saved ITR settings, makes sure the tax details table has its total tax
 * and audit report columns, and reads flags from the database. The save-to-computation button is
 * shown or hidden from a feature row. The form's controls are then set up, the window is sized and
 * the save validation runs.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Linq;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        private IContainer components;

        public string filePath;
        public string strAssessmentYear;
        public string streReturnFile;
        public string streReturnFileRevised;
        public string streReturnFileIntimation;
        public string streReturnFileDefective;
        private bool blnSaveReturn;
        private bool blnLoadFormITR;
        private bool blnNewTaxRegime;
        private string strITRtoolTip;
        private string strResStatus;
        private string strAckNo;
        private string strAckDate;
        private string strefilingPwd;
        private string strVerDate;
        private DataTable dtTaxDetails;
        private DataTable dtAssesseeInfo;
        private bool blnFormLoad;
        private bool blnNonAck;
        private string textpattern;
        private int i;
        private int j;
        private BackgroundWorker bw;
        private System.Data.DataTable dt1;
        private short intM;

        private void InitializeControls()
        {
            // blnFormLoad stays true from here until just before ValidationSave, marking the span
            // in which controls are being filled during load.
            blnFormLoad = true;
            this.Text = "BriteRexR - FORM ITR 1 RETURN [" + DataUpload.GetITRDescription(strAssessmentYear) + "]";
            frmSettingsITR frmSettingsITRObj = new frmSettingsITR();
            frmSettingsITRObj.GetSettingsInDb();

            // Columns are added only when the table has no columns yet, so a table that already
            // has columns keeps them unchanged.
            if (this.dtTaxDetails == null || this.dtTaxDetails.Columns.Count <= 0)
            {
                this.dtTaxDetails.Columns.Add("fldgrandTotalTax", typeof(System.Double));
                this.dtTaxDetails.Columns.Add("fldAuditReport", typeof(System.String));
            }

            // Stored in the field dt1 rather than a local, so the query result outlives this
            // method.
            dt1 = ConnectDB.Execute_DataTable("select ueriFlag from uid80ggc");

            DataTable dt = ConnectDB.Execute_DataTable("select feature_available from features where form_tablename = 'ITRFORM1'");

            // The button shows only when the query returns a column and a first row whose first
            // value is not "n" in any letter case; for example "N" hides it and "Y" shows it.
            if (dt.Columns.Count == 0)
            {
                btnSaveToComputation.Visible = false;
            }
            else
            {
                if (dt.Rows.Count == 0)
                {
                    btnSaveToComputation.Visible = false;
                }
                else if (dt.Rows[0][0].ToString().ToLower() == "n")
                {
                    btnSaveToComputation.Visible = false;
                }
                else
                {
                    btnSaveToComputation.Visible = true;
                }
            }

            InitializeFormControls();

            // Both branches set the same 1350 by 755 size, so the window state does not change the
            // result.
            if (this.WindowState != FormWindowState.Maximized)
            {
                this.Width = (1350);
                this.Height = (755);
            }
            else
            {
                this.Width = (1350);
                this.Height = (755);
            }

            blnFormLoad = false;

            // Runs only after blnFormLoad is reset to false, so it runs outside the load span.
            ValidationSave();


        }
    }
}
