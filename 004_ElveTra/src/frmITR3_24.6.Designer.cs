using System;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {

#region " Windows Form Designer generated code "

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool Disposing)
        {
            if (Disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(Disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            InitializeComponentViewCreate();
            this.components = new System.ComponentModel.Container();
            this.Label99 = new System.Windows.Forms.Label();
            this.txtNetTaxLiability = new System.Windows.Forms.TextBox();
            this.Label98 = new System.Windows.Forms.Label();
            this.Label97 = new System.Windows.Forms.Label();
            this.Label141 = new System.Windows.Forms.Label();
            this.Label272 = new System.Windows.Forms.Label();
            this.Label273 = new System.Windows.Forms.Label();
            this.Label274 = new System.Windows.Forms.Label();
            this.Label275 = new System.Windows.Forms.Label();
            this.Label276 = new System.Windows.Forms.Label();
            this.txtSITAXTotal = new System.Windows.Forms.TextBox();
            this.txtSchdSITotal = new System.Windows.Forms.TextBox();
            this.sprIncChargebleIT3 = new FarPoint.Win.Spread.FpSpread();
            this.sprIncChargebleIT3_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.txtTaxReliefAY = new System.Windows.Forms.TextBox();
            this.txtSellerTDS = new System.Windows.Forms.TextBox();
            this.Label277 = new System.Windows.Forms.Label();
            this.Label278 = new System.Windows.Forms.Label();
            this.sprTDS26QB = new FarPoint.Win.Spread.FpSpread();
            this.sprTDS26QB_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.picValidateXML = new System.Windows.Forms.PictureBox();
            this.ToolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.sprCGSetOffLOsses = new FarPoint.Win.Spread.FpSpread();
            this.sprCGSetOffLOsses_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.Label255 = new System.Windows.Forms.Label();
            this.Label258 = new System.Windows.Forms.Label();
            this.Label259 = new System.Windows.Forms.Label();
            this.Label260 = new System.Windows.Forms.Label();
            this.cboYNOutsideIndia = new System.Windows.Forms.ComboBox();
            this.Label261 = new System.Windows.Forms.Label();
            this.pnlSTCG4 = new System.Windows.Forms.Panel();
            this.sprSTCG4 = new FarPoint.Win.Spread.FpSpread();
            this.sprDeduct9 = new FarPoint.Win.Spread.FpSpread();
            this.sprSTCG4_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.btnSTCG4 = new System.Windows.Forms.Button();
            this.pnlLTCG9 = new System.Windows.Forms.Panel();
            this.sprDeduct9_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.btnLTCG9 = new System.Windows.Forms.Button();
            this.sprOS2 = new FarPoint.Win.Spread.FpSpread();
            this.sprOS2_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.txtDTAA = new System.Windows.Forms.TextBox();
            this.txtNetAgriIncome = new System.Windows.Forms.TextBox();
            this.Label111 = new System.Windows.Forms.Label();
            this.txtUnabsorbedAgriIncome = new System.Windows.Forms.TextBox();
            this.Label189 = new System.Windows.Forms.Label();
            this.txtExpenditureIncome = new System.Windows.Forms.TextBox();
            this.Label201 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)this.sprIncChargebleIT3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprIncChargebleIT3_Sheet1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprTDS26QB).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprTDS26QB_Sheet1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprCGSetOffLOsses).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprCGSetOffLOsses_Sheet1).BeginInit();
            this.pnlSTCG4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.sprSTCG4).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprDeduct9).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprSTCG4_Sheet1).BeginInit();
            this.pnlLTCG9.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.sprDeduct9_Sheet1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprOS2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprOS2_Sheet1).BeginInit();
            this.SuspendLayout();
            // 
            // Label99
            // 
            this.Label99.BackColor = System.Drawing.Color.Transparent;
            this.Label99.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label99.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label99.ForeColor = System.Drawing.Color.Black;
            this.Label99.Location = new System.Drawing.Point(60, 110);
            this.Label99.Name = "Label99";
            this.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label99.Size = new System.Drawing.Size(205, 21);
            this.Label99.TabIndex = 2512;
            this.Label99.Text = " Net Tax Liability";
            this.Label99.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // txtNetTaxLiability
            // 
            this.txtNetTaxLiability.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtNetTaxLiability.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtNetTaxLiability.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtNetTaxLiability.ForeColor = System.Drawing.Color.Black;
            this.txtNetTaxLiability.Location = new System.Drawing.Point(511, 112);
            this.txtNetTaxLiability.Name = "txtNetTaxLiability";
            this.txtNetTaxLiability.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtNetTaxLiability.Size = new System.Drawing.Size(135, 20);
            this.txtNetTaxLiability.TabIndex = 2511;
            this.txtNetTaxLiability.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label98
            // 
            this.Label98.BackColor = System.Drawing.Color.Transparent;
            this.Label98.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label98.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label98.ForeColor = System.Drawing.Color.Black;
            this.Label98.Location = new System.Drawing.Point(626, 113);
            this.Label98.Name = "Label98";
            this.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label98.Size = new System.Drawing.Size(319, 18);
            this.Label98.TabIndex = 2510;
            this.Label98.Text = "8/9";
            this.Label98.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label97
            // 
            this.Label97.BackColor = System.Drawing.Color.Transparent;
            this.Label97.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label97.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label97.ForeColor = System.Drawing.Color.Black;
            this.Label97.Location = new System.Drawing.Point(29, 89);
            this.Label97.Name = "Label97";
            this.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label97.Size = new System.Drawing.Size(531, 18);
            this.Label97.TabIndex = 2509;
            this.Label97.Text = "NET TAX LIABILITY (7-8)";
            this.Label97.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label141
            // 
            this.Label141.BackColor = System.Drawing.Color.Transparent;
            this.Label141.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label141.Font = new System.Drawing.Font("Verdana", 11.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label141.ForeColor = System.Drawing.Color.Black;
            this.Label141.Location = new System.Drawing.Point(11, 37);
            this.Label141.Name = "Label141";
            this.Label141.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label141.Size = new System.Drawing.Size(357, 21);
            this.Label141.TabIndex = 2508;
            this.Label141.Text = "B. TAX ON SELF ASSESSMENT";
            this.Label141.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label272
            // 
            this.Label272.BackColor = System.Drawing.Color.Transparent;
            this.Label272.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label272.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label272.ForeColor = System.Drawing.Color.Black;
            this.Label272.Location = new System.Drawing.Point(15, 58);
            this.Label272.Name = "Label272";
            this.Label272.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label272.Size = new System.Drawing.Size(245, 18);
            this.Label272.TabIndex = 2507;
            this.Label272.Text = "Taxpayer No., if any";
            this.Label272.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label273
            // 
            this.Label273.BackColor = System.Drawing.Color.Transparent;
            this.Label273.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label273.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label273.ForeColor = System.Drawing.Color.Black;
            this.Label273.Location = new System.Drawing.Point(190, 58);
            this.Label273.Name = "Label273";
            this.Label273.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label273.Size = new System.Drawing.Size(213, 18);
            this.Label273.TabIndex = 2506;
            this.Label273.Text = "Name of Taxpayer";
            this.Label273.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label274
            // 
            this.Label274.BackColor = System.Drawing.Color.Transparent;
            this.Label274.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label274.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label274.ForeColor = System.Drawing.Color.Black;
            this.Label274.Location = new System.Drawing.Point(364, 58);
            this.Label274.Name = "Label274";
            this.Label274.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label274.Size = new System.Drawing.Size(99, 18);
            this.Label274.TabIndex = 2505;
            this.Label274.Text = "TAN";
            this.Label274.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label275
            // 
            this.Label275.BackColor = System.Drawing.Color.Transparent;
            this.Label275.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label275.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label275.ForeColor = System.Drawing.Color.Black;
            this.Label275.Location = new System.Drawing.Point(463, 58);
            this.Label275.Name = "Label275";
            this.Label275.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label275.Size = new System.Drawing.Size(99, 18);
            this.Label275.TabIndex = 2504;
            this.Label275.Text = "TDS/TCS/";
            this.Label275.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label276
            // 
            this.Label276.BackColor = System.Drawing.Color.Transparent;
            this.Label276.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label276.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label276.ForeColor = System.Drawing.Color.Black;
            this.Label276.Location = new System.Drawing.Point(562, 42);
            this.Label276.Name = "Label276";
            this.Label276.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label276.Size = new System.Drawing.Size(99, 49);
            this.Label276.TabIndex = 2503;
            this.Label276.Text = "OF TAX COLLECTED / TDS/TCS DEDUCTED / COLLECTED";
            this.Label276.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // txtSITAXTotal
            // 
            this.txtSITAXTotal.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtSITAXTotal.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSITAXTotal.ForeColor = System.Drawing.Color.DarkCyan;
            this.txtSITAXTotal.Location = new System.Drawing.Point(26, 498);
            this.txtSITAXTotal.Name = "txtSITAXTotal";
            this.txtSITAXTotal.Size = new System.Drawing.Size(100, 23);
            this.txtSITAXTotal.TabIndex = 2544;
            this.txtSITAXTotal.Visible = false;
            // 
            // txtSchdSITotal
            // 
            this.txtSchdSITotal.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtSchdSITotal.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSchdSITotal.ForeColor = System.Drawing.Color.DarkCyan;
            this.txtSchdSITotal.Location = new System.Drawing.Point(26, 464);
            this.txtSchdSITotal.Name = "txtSchdSITotal";
            this.txtSchdSITotal.Size = new System.Drawing.Size(100, 23);
            this.txtSchdSITotal.TabIndex = 2542;
            this.txtSchdSITotal.Visible = false;
            // 
            // sprIncChargebleIT3
            // 
            this.sprIncChargebleIT3.AccessibleDescription = "sprIncChargebleIT1, Sheet1, Row 0, Column 1, ";
            this.sprIncChargebleIT3.BackColor = System.Drawing.Color.White;
            this.sprIncChargebleIT3.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprIncChargebleIT3.Location = new System.Drawing.Point(21, 391);
            this.sprIncChargebleIT3.Name = "sprIncChargebleIT3";
            this.sprIncChargebleIT3.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprIncChargebleIT3.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprIncChargebleIT3_Sheet1});
            this.sprIncChargebleIT3.Size = new System.Drawing.Size(148, 41);
            this.sprIncChargebleIT3.TabIndex = 2543;
            this.sprIncChargebleIT3.Visible = false;
            // 
            // sprIncChargebleIT3_Sheet1
            // 
            this.sprIncChargebleIT3_Sheet1.Reset();
            this.sprIncChargebleIT3_Sheet1.SheetName = "Sheet1";
            // 
            // txtTaxReliefAY
            // 
            this.txtTaxReliefAY.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtTaxReliefAY.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtTaxReliefAY.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTaxReliefAY.ForeColor = System.Drawing.Color.Black;
            this.txtTaxReliefAY.Location = new System.Drawing.Point(51, 127);
            this.txtTaxReliefAY.Name = "txtTaxReliefAY";
            this.txtTaxReliefAY.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtTaxReliefAY.Size = new System.Drawing.Size(104, 20);
            this.txtTaxReliefAY.TabIndex = 2565;
            this.txtTaxReliefAY.Visible = false;
            // 
            // txtSellerTDS
            // 
            this.txtSellerTDS.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtSellerTDS.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSellerTDS.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSellerTDS.ForeColor = System.Drawing.Color.Black;
            this.txtSellerTDS.Location = new System.Drawing.Point(527, 823);
            this.txtSellerTDS.Name = "txtSellerTDS";
            this.txtSellerTDS.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtSellerTDS.Size = new System.Drawing.Size(123, 20);
            this.txtSellerTDS.TabIndex = 2540;
            this.txtSellerTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label277
            // 
            this.Label277.BackColor = System.Drawing.Color.Transparent;
            this.Label277.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label277.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label277.ForeColor = System.Drawing.Color.Black;
            this.Label277.Location = new System.Drawing.Point(26, 825);
            this.Label277.Name = "Label277";
            this.Label277.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label277.Size = new System.Drawing.Size(491, 19);
            this.Label277.TabIndex = 2541;
            this.Label277.Text = "[Total of TDS/TCS Deducted(11) + TDS Amount being credited to spouse-";
            this.Label277.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label278
            // 
            this.Label278.BackColor = System.Drawing.Color.Transparent;
            this.Label278.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label278.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label278.ForeColor = System.Drawing.Color.Black;
            this.Label278.Location = new System.Drawing.Point(40, 806);
            this.Label278.Name = "Label278";
            this.Label278.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label278.Size = new System.Drawing.Size(639, 18);
            this.Label278.TabIndex = 2539;
            this.Label278.Text = "a/c of transfer to spouse of employee eligible for relief under section 89A(-) TD" +
    "S amount being credited to minor child income of other person(-) TCS amount bein" +
    "g reversed in the return of income of spouse(+)]";
            this.Label278.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // sprTDS26QB
            // 
            this.sprTDS26QB.AccessibleDescription = "sprTDS26A, Sheet1, Row 2, Column 1, ";
            this.sprTDS26QB.BackColor = System.Drawing.Color.White;
            this.sprTDS26QB.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprTDS26QB.Font = new System.Drawing.Font("Courier New", 9.0F);
            this.sprTDS26QB.Location = new System.Drawing.Point(29, 701);
            this.sprTDS26QB.Name = "sprTDS26QB";
            this.sprTDS26QB.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprTDS26QB.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprTDS26QB_Sheet1});
            this.sprTDS26QB.Size = new System.Drawing.Size(623, 69);
            this.sprTDS26QB.TabIndex = 2538;
            // 
            // sprTDS26QB_Sheet1
            // 
            this.sprTDS26QB_Sheet1.Reset();
            this.sprTDS26QB_Sheet1.SheetName = "Sheet1";
            // 
            // picValidateXML
            // 
            this.picValidateXML.Image = My.Resources.Resources._3__Validate_Data;
            this.picValidateXML.Location = new System.Drawing.Point(421, 204);
            this.picValidateXML.Name = "picValidateXML";
            this.picValidateXML.Size = new System.Drawing.Size(100, 34);
            this.picValidateXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
            this.picValidateXML.TabIndex = 10397;
            this.picValidateXML.TabStop = false;
            // 
            // sprCGSetOffLOsses
            // 
            this.sprCGSetOffLOsses.AccessibleDescription = "sprCGSetOffLOsses, Sheet1, Row 2, Column 1, ";
            this.sprCGSetOffLOsses.BackColor = System.Drawing.Color.White;
            this.sprCGSetOffLOsses.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprCGSetOffLOsses.Font = new System.Drawing.Font("Courier New", 9.0F);
            this.sprCGSetOffLOsses.Location = new System.Drawing.Point(19, 270);
            this.sprCGSetOffLOsses.Name = "sprCGSetOffLOsses";
            this.sprCGSetOffLOsses.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprCGSetOffLOsses.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprCGSetOffLOsses_Sheet1});
            this.sprCGSetOffLOsses.Size = new System.Drawing.Size(747, 131);
            this.sprCGSetOffLOsses.TabIndex = 10402;
            // 
            // sprCGSetOffLOsses_Sheet1
            // 
            this.sprCGSetOffLOsses_Sheet1.Reset();
            this.sprCGSetOffLOsses_Sheet1.SheetName = "Sheet1";
            // 
            // Label255
            // 
            this.Label255.AutoSize = true;
            this.Label255.BackColor = System.Drawing.Color.Transparent;
            this.Label255.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label255.Font = new System.Drawing.Font("Courier New", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label255.ForeColor = System.Drawing.Color.Black;
            this.Label255.Location = new System.Drawing.Point(17, 59);
            this.Label255.Name = "Label255";
            this.Label255.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label255.Size = new System.Drawing.Size(520, 18);
            this.Label255.TabIndex = 10401;
            this.Label255.Text = "----------------- SECTION D - DETAILS GIVEN IN SCHEDULE See Note 50 ------" +
    "---------------";
            this.Label255.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label258
            // 
            this.Label258.BackColor = System.Drawing.Color.Transparent;
            this.Label258.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label258.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label258.ForeColor = System.Drawing.Color.Black;
            this.Label258.Location = new System.Drawing.Point(29, 628);
            this.Label258.Name = "Label258";
            this.Label258.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label258.Size = new System.Drawing.Size(229, 18);
            this.Label258.TabIndex = 2537;
            this.Label258.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label259
            // 
            this.Label259.BackColor = System.Drawing.Color.Transparent;
            this.Label259.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label259.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label259.ForeColor = System.Drawing.Color.Black;
            this.Label259.Location = new System.Drawing.Point(29, 681);
            this.Label259.Name = "Label259";
            this.Label259.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label259.Size = new System.Drawing.Size(245, 18);
            this.Label259.TabIndex = 2536;
            this.Label259.Text = "B. TDS/TCS DETAILS FROM FORM No.26QB";
            this.Label259.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // Label260
            // 
            this.Label260.BackColor = System.Drawing.Color.Transparent;
            this.Label260.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label260.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label260.ForeColor = System.Drawing.Color.Black;
            this.Label260.Location = new System.Drawing.Point(123, 663);
            this.Label260.Name = "Label260";
            this.Label260.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label260.Size = new System.Drawing.Size(260, 18);
            this.Label260.TabIndex = 2535;
            this.Label260.Text = "TDS/TCS";
            this.Label260.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // cboYNOutsideIndia
            // 
            this.cboYNOutsideIndia.BackColor = System.Drawing.SystemColors.Window;
            this.cboYNOutsideIndia.Cursor = System.Windows.Forms.Cursors.Default;
            this.cboYNOutsideIndia.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboYNOutsideIndia.ForeColor = System.Drawing.SystemColors.WindowText;
            this.cboYNOutsideIndia.Items.AddRange(new object[] {
            "Yes",
            "No"});
            this.cboYNOutsideIndia.Location = new System.Drawing.Point(663, 37);
            this.cboYNOutsideIndia.Name = "cboYNOutsideIndia";
            this.cboYNOutsideIndia.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.cboYNOutsideIndia.Size = new System.Drawing.Size(55, 23);
            this.cboYNOutsideIndia.TabIndex = 10618;
            this.ToolTip1.SetToolTip(this.cboYNOutsideIndia, "Select");
            // 
            // Label261
            // 
            this.Label261.BackColor = System.Drawing.Color.Transparent;
            this.Label261.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label261.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label261.ForeColor = System.Drawing.Color.Black;
            this.Label261.Location = new System.Drawing.Point(407, 36);
            this.Label261.Name = "Label261";
            this.Label261.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label261.Size = new System.Drawing.Size(255, 20);
            this.Label261.TabIndex = 10619;
            this.Label261.Text = "Mining and Quarrying (Header-M)";
            this.Label261.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // pnlSTCG4
            // 
            this.pnlSTCG4.Controls.Add(this.sprSTCG4);
            this.pnlSTCG4.Location = new System.Drawing.Point(353, 95);
            this.pnlSTCG4.Name = "pnlSTCG4";
            this.pnlSTCG4.Size = new System.Drawing.Size(188, 24);
            this.pnlSTCG4.TabIndex = 10651;
            // 
            // sprSTCG4
            // 
            this.sprSTCG4.AccessibleDescription = "sprSTCG4, Sheet1, Row 2, Column 1, ";
            this.sprSTCG4.BackColor = System.Drawing.Color.White;
            this.sprSTCG4.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprSTCG4.Font = new System.Drawing.Font("Courier New", 9.0F);
            this.sprSTCG4.Location = new System.Drawing.Point(5, 5);
            this.sprSTCG4.Name = "sprSTCG4";
            this.sprSTCG4.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprSTCG4.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprSTCG4_Sheet1});
            this.sprSTCG4.Size = new System.Drawing.Size(206, 29);
            this.sprSTCG4.TabIndex = 2509;
            // 
            // sprDeduct9
            // 
            this.sprDeduct9.AccessibleDescription = "sprDeduct9, Sheet1, Row 2, Column 1, ";
            this.sprDeduct9.BackColor = System.Drawing.Color.White;
            this.sprDeduct9.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprDeduct9.Location = new System.Drawing.Point(308, 43);
            this.sprDeduct9.Name = "sprDeduct9";
            this.sprDeduct9.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprDeduct9.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprDeduct9_Sheet1});
            this.sprDeduct9.Size = new System.Drawing.Size(221, 23);
            this.sprDeduct9.TabIndex = 10599;
            // 
            // sprSTCG4_Sheet1
            // 
            this.sprSTCG4_Sheet1.Reset();
            this.sprSTCG4_Sheet1.SheetName = "Sheet1";
            // 
            // btnSTCG4
            // 
            this.btnSTCG4.BackColor = System.Drawing.SystemColors.Window;
            this.btnSTCG4.Cursor = System.Windows.Forms.Cursors.Default;
            this.btnSTCG4.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnSTCG4.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSTCG4.ForeColor = System.Drawing.SystemColors.WindowText;
            this.btnSTCG4.Location = new System.Drawing.Point(18, 93);
            this.btnSTCG4.Name = "btnSTCG4";
            this.btnSTCG4.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.btnSTCG4.Size = new System.Drawing.Size(335, 26);
            this.btnSTCG4.TabIndex = 10650;
            this.btnSTCG4.Text = "Add Rows for Short Term Capital Gain";
            this.btnSTCG4.UseVisualStyleBackColor = false;
            // 
            // pnlLTCG9
            // 
            this.pnlLTCG9.Controls.Add(this.sprDeduct9);
            this.pnlLTCG9.Location = new System.Drawing.Point(453, 12);
            this.pnlLTCG9.Name = "pnlLTCG9";
            this.pnlLTCG9.Size = new System.Drawing.Size(177, 24);
            this.pnlLTCG9.TabIndex = 10652;
            // 
            // sprDeduct9_Sheet1
            // 
            this.sprDeduct9_Sheet1.Reset();
            this.sprDeduct9_Sheet1.SheetName = "Sheet1";
            // 
            // btnLTCG9
            // 
            this.btnLTCG9.BackColor = System.Drawing.SystemColors.Window;
            this.btnLTCG9.Cursor = System.Windows.Forms.Cursors.Default;
            this.btnLTCG9.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnLTCG9.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnLTCG9.ForeColor = System.Drawing.SystemColors.WindowText;
            this.btnLTCG9.Location = new System.Drawing.Point(18, 36);
            this.btnLTCG9.Name = "btnLTCG9";
            this.btnLTCG9.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.btnLTCG9.Size = new System.Drawing.Size(335, 27);
            this.btnLTCG9.TabIndex = 10653;
            this.btnLTCG9.Text = "Add Rows for Long Term Capital Gain";
            this.btnLTCG9.UseVisualStyleBackColor = false;
            // 
            // sprOS2
            // 
            this.sprOS2.AccessibleDescription = "sprOS2, Sheet1, Row 2, Column 1, ";
            this.sprOS2.BackColor = System.Drawing.Color.White;
            this.sprOS2.FileDialogStart = FarPoint.Win.Spread.FileDialogStart.Current;
            this.sprOS2.Font = new System.Drawing.Font("Courier New", 9.0F);
            this.sprOS2.Location = new System.Drawing.Point(87, 626);
            this.sprOS2.Name = "sprOS2";
            this.sprOS2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprOS2.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] {
            this.sprOS2_Sheet1});
            this.sprOS2.Size = new System.Drawing.Size(110, 35);
            this.sprOS2.TabIndex = 10699;
            this.sprOS2.Visible = false;
            // 
            // sprOS2_Sheet1
            // 
            this.sprOS2_Sheet1.Reset();
            this.sprOS2_Sheet1.SheetName = "Sheet1";
            // 
            // txtDTAA
            // 
            this.txtDTAA.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtDTAA.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtDTAA.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDTAA.ForeColor = System.Drawing.Color.Black;
            this.txtDTAA.Location = new System.Drawing.Point(481, 41);
            this.txtDTAA.Name = "txtDTAA";
            this.txtDTAA.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtDTAA.Size = new System.Drawing.Size(145, 20);
            this.txtDTAA.TabIndex = 10712;
            this.txtDTAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtNetAgriIncome
            // 
            this.txtNetAgriIncome.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtNetAgriIncome.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtNetAgriIncome.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtNetAgriIncome.ForeColor = System.Drawing.Color.Black;
            this.txtNetAgriIncome.Location = new System.Drawing.Point(481, 60);
            this.txtNetAgriIncome.Name = "txtNetAgriIncome";
            this.txtNetAgriIncome.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtNetAgriIncome.Size = new System.Drawing.Size(145, 20);
            this.txtNetAgriIncome.TabIndex = 11259;
            this.txtNetAgriIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label111
            // 
            this.Label111.BackColor = System.Drawing.Color.Transparent;
            this.Label111.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label111.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label111.ForeColor = System.Drawing.Color.Black;
            this.Label111.Location = new System.Drawing.Point(322, 60);
            this.Label111.Name = "Label111";
            this.Label111.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label111.Size = new System.Drawing.Size(218, 18);
            this.Label111.TabIndex = 11260;
            this.Label111.Text = "(F). Net Agri Income";
            this.Label111.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // txtUnabsorbedAgriIncome
            // 
            this.txtUnabsorbedAgriIncome.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtUnabsorbedAgriIncome.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtUnabsorbedAgriIncome.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtUnabsorbedAgriIncome.ForeColor = System.Drawing.Color.Black;
            this.txtUnabsorbedAgriIncome.Location = new System.Drawing.Point(482, 21);
            this.txtUnabsorbedAgriIncome.Name = "txtUnabsorbedAgriIncome";
            this.txtUnabsorbedAgriIncome.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtUnabsorbedAgriIncome.Size = new System.Drawing.Size(145, 20);
            this.txtUnabsorbedAgriIncome.TabIndex = 11257;
            this.txtUnabsorbedAgriIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label189
            // 
            this.Label189.BackColor = System.Drawing.Color.Transparent;
            this.Label189.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label189.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label189.ForeColor = System.Drawing.Color.Black;
            this.Label189.Location = new System.Drawing.Point(13, 21);
            this.Label189.Name = "Label189";
            this.Label189.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label189.Size = new System.Drawing.Size(466, 18);
            this.Label189.TabIndex = 11258;
            this.Label189.Text = "(C). Current Year Unabsorbed Agricultural Income (Business Portion)";
            this.Label189.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // txtExpenditureIncome
            // 
            this.txtExpenditureIncome.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtExpenditureIncome.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtExpenditureIncome.Font = new System.Drawing.Font("Verdana", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtExpenditureIncome.ForeColor = System.Drawing.Color.Black;
            this.txtExpenditureIncome.Location = new System.Drawing.Point(481, 80);
            this.txtExpenditureIncome.Name = "txtExpenditureIncome";
            this.txtExpenditureIncome.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtExpenditureIncome.Size = new System.Drawing.Size(145, 20);
            this.txtExpenditureIncome.TabIndex = 11261;
            this.txtExpenditureIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label201
            // 
            this.Label201.BackColor = System.Drawing.Color.Transparent;
            this.Label201.Cursor = System.Windows.Forms.Cursors.Default;
            this.Label201.Font = new System.Drawing.Font("Courier New", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label201.ForeColor = System.Drawing.Color.Black;
            this.Label201.Location = new System.Drawing.Point(214, 40);
            this.Label201.Name = "Label201";
            this.Label201.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Label201.Size = new System.Drawing.Size(277, 18);
            this.Label201.TabIndex = 11262;
            this.Label201.Text = "(D). Current Year DTAA Income";
            this.Label201.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // frmITR3_24
            // 
            this.AllowDrop = true;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 14);
            this.AutoScroll = true;
            this.AutoScrollMinSize = new System.Drawing.Size(680, 950);
            this.BackColor = System.Drawing.Color.Thistle;
            this.ClientSize = new System.Drawing.Size(682, 825);
            this.Controls.Add(this.Label201);
            this.Controls.Add(this.txtExpenditureIncome);
            this.Controls.Add(this.sprOS2);
            this.Controls.Add(this.Label111);
            this.Controls.Add(this.txtUnabsorbedAgriIncome);
            this.Controls.Add(this.Label189);
            this.Controls.Add(this.txtNetAgriIncome);
            this.Controls.Add(this.txtDTAA);
            this.Controls.Add(this.btnLTCG9);
            this.Controls.Add(this.pnlLTCG9);
            this.Controls.Add(this.btnSTCG4);
            this.Controls.Add(this.pnlSTCG4);
            this.Controls.Add(this.Label261);
            this.Controls.Add(this.cboYNOutsideIndia);
            this.Controls.Add(this.Label255);
            this.Controls.Add(this.sprCGSetOffLOsses);
            this.Controls.Add(this.picValidateXML);
            this.Controls.Add(this.txtSellerTDS);
            this.Controls.Add(this.Label277);
            this.Controls.Add(this.Label278);
            this.Controls.Add(this.sprTDS26QB);
            this.Controls.Add(this.txtTaxReliefAY);
            this.Controls.Add(this.sprIncChargebleIT3);
            this.Controls.Add(this.txtSchdSITotal);
            this.Controls.Add(this.txtSITAXTotal);
            this.Controls.Add(this.Label259);
            this.Controls.Add(this.Label260);
            this.Controls.Add(this.Label258);
            this.Controls.Add(this.Label99);
            this.Controls.Add(this.txtNetTaxLiability);
            this.Controls.Add(this.Label98);
            this.Controls.Add(this.Label97);
            this.Controls.Add(this.Label141);
            this.Controls.Add(this.Label272);
            this.Controls.Add(this.Label273);
            this.Controls.Add(this.Label274);
            this.Controls.Add(this.Label275);
            this.Controls.Add(this.Label276);
            this.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Location = new System.Drawing.Point(3, 22);
            this.MaximizeBox = false;
            this.Name = "frmITR3_24";
            this.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "Form ITR-3";
            ((System.ComponentModel.ISupportInitialize)(this.sprIncChargebleIT3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprIncChargebleIT3_Sheet1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprTDS26QB)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprTDS26QB_Sheet1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprCGSetOffLOsses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprCGSetOffLOsses_Sheet1)).EndInit();
            this.pnlSTCG4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.sprSTCG4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprDeduct9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprSTCG4_Sheet1)).EndInit();
            this.pnlLTCG9.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.sprDeduct9_Sheet1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprOS2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sprOS2_Sheet1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

            InitializeComponentView();
        }

#endregion

        internal virtual System.Windows.Forms.Label Label99
        {
            get { return _Label99; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label99 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
        {
            get { return _txtNetTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtNetTaxLiability_TextChanged);
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged -= textChangedHandler;
                }
                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            get { return _Label98; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label98 = value; }
        }

        internal virtual System.Windows.Forms.Label Label97
        {
            get { return _Label97; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label97 = value; }
        }

        internal virtual System.Windows.Forms.Label Label141
        {
            get { return _Label141; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label141 = value; }
        }

        internal virtual System.Windows.Forms.Label Label272
        {
            get { return _Label272; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label272 = value; }
        }

        internal virtual System.Windows.Forms.Label Label273
        {
            get { return _Label273; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label273 = value; }
        }

        internal virtual System.Windows.Forms.Label Label274
        {
            get { return _Label274; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label274 = value; }
        }

        internal virtual System.Windows.Forms.Label Label275
        {
            get { return _Label275; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label275 = value; }
        }

        internal virtual System.Windows.Forms.Label Label276
        {
            get { return _Label276; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label276 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSITAXTotal
        {
            get { return _txtSITAXTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged -= textChangedHandler;
                }
                _txtSITAXTotal = value;
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchdSITotal
        {
            get { return _txtSchdSITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged -= textChangedHandler;
                }
                _txtSchdSITotal = value;
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get { return _sprIncChargebleIT3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprIncChargebleIT3_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprIncChargebleIT3_Advance);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprIncChargebleIT3_MouseDown);
                System.EventHandler enterHandler = new System.EventHandler(sprIncChargebleIT3_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(sprIncChargebleIT3_Leave);
                if ((object)_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Change -= changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp -= comboCloseUpHandler;
                    _sprIncChargebleIT3.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).MouseDown -= mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).Enter -= enterHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).Leave -= leaveHandler;
                }
                _sprIncChargebleIT3 = value;
                if ((object)_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Change += changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp += comboCloseUpHandler;
                    _sprIncChargebleIT3.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).MouseDown += mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).Enter += enterHandler;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get { return _sprIncChargebleIT3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprIncChargebleIT3_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
        {
            get { return _txtTaxReliefAY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTaxReliefAY = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSellerTDS
        {
            get { return _txtSellerTDS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtTotalTDS16_TextChanged);
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged -= textChangedHandler;
                }
                _txtSellerTDS = value;
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label277
        {
            get { return _Label277; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label277 = value; }
        }

        internal virtual System.Windows.Forms.Label Label278
        {
            get { return _Label278; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label278 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get { return _sprTDS26QB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprTDS26QB_MouseDown);
                System.EventHandler enterHandler = new System.EventHandler(sprTDS26QB_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(sprTDS26QB_Leave);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_ComboCloseUp);
                if ((object)_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).MouseDown -= mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Enter -= enterHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Leave -= leaveHandler;
                    _sprTDS26QB.Change -= changeHandler;
                    _sprTDS26QB.ComboCloseUp -= comboCloseUpHandler;
                }
                _sprTDS26QB = value;
                if ((object)_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).MouseDown += mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Enter += enterHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Leave += leaveHandler;
                    _sprTDS26QB.Change += changeHandler;
                    _sprTDS26QB.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS26QB_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.PictureBox picValidateXML
        {
            get { return _picValidateXML; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(picValidateXML_Click);
                System.EventHandler mouseEnterHandler = new System.EventHandler(picValidateXML_MouseEnter);
                if (_picValidateXML != null)
                {
                    _picValidateXML.Click -= clickHandler;
                    _picValidateXML.MouseEnter -= mouseEnterHandler;
                }
                _picValidateXML = value;
                if (_picValidateXML != null)
                {
                    _picValidateXML.Click += clickHandler;
                    _picValidateXML.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolTip ToolTip1
        {
            get { return _ToolTip1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ToolTip1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get { return _sprCGSetOffLOsses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGSetOffLOsses_Change);
                if ((object)_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= changeHandler;
                }
                _sprCGSetOffLOsses = value;
                if ((object)_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGSetOffLOsses_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label255
        {
            get { return _Label255; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label255 = value; }
        }

        internal virtual System.Windows.Forms.Label Label258
        {
            get { return _Label258; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label258 = value; }
        }

        internal virtual System.Windows.Forms.Label Label259
        {
            get { return _Label259; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label259 = value; }
        }

        internal virtual System.Windows.Forms.Label Label260
        {
            get { return _Label260; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label260 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get { return _cboYNOutsideIndia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboYNOutsideIndia = value; }
        }

        internal virtual System.Windows.Forms.Label Label261
        {
            get { return _Label261; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label261 = value; }
        }

        internal virtual System.Windows.Forms.Panel pnlSTCG4
        {
            get { return _pnlSTCG4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _pnlSTCG4 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get { return _sprSTCG4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSTCG4_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprSTCG4_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG4_Change);
                if ((object)_sprSTCG4 != null)
                {
                    _sprSTCG4.Advance -= advanceHandler;
                    _sprSTCG4.ComboCloseUp -= comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown -= mouseDownHandler;
                    _sprSTCG4.Change -= changeHandler;
                }
                _sprSTCG4 = value;
                if ((object)_sprSTCG4 != null)
                {
                    _sprSTCG4.Advance += advanceHandler;
                    _sprSTCG4.ComboCloseUp += comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown += mouseDownHandler;
                    _sprSTCG4.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get { return _sprDeduct9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduct9_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduct9_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprDeduct9_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduct9_Change);
                if ((object)_sprDeduct9 != null)
                {
                    _sprDeduct9.Advance -= advanceHandler;
                    _sprDeduct9.ComboCloseUp -= comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprDeduct9).MouseDown -= mouseDownHandler;
                    _sprDeduct9.Change -= changeHandler;
                }
                _sprDeduct9 = value;
                if ((object)_sprDeduct9 != null)
                {
                    _sprDeduct9.Advance += advanceHandler;
                    _sprDeduct9.ComboCloseUp += comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprDeduct9).MouseDown += mouseDownHandler;
                    _sprDeduct9.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get { return _sprSTCG4_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSTCG4_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get { return _btnSTCG4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(btnSTCG4_Click);
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= clickHandler;
                }
                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Panel pnlLTCG9
        {
            get { return _pnlLTCG9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _pnlLTCG9 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get { return _sprDeduct9_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDeduct9_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Button btnLTCG9
        {
            get { return _btnLTCG9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(btnLTCG9_Click);
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click -= clickHandler;
                }
                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += clickHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get { return _sprOS2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS2_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOS2_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS2_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprOS2_MouseDown);
                System.EventHandler enterHandler = new System.EventHandler(sprOS2_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(sprOS2_Leave);
                if ((object)_sprOS2 != null)
                {
                    _sprOS2.Advance -= advanceHandler;
                    _sprOS2.Change -= changeHandler;
                    _sprOS2.ComboCloseUp -= comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprOS2).MouseDown -= mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprOS2).Enter -= enterHandler;
                    ((System.Windows.Forms.Control)_sprOS2).Leave -= leaveHandler;
                }
                _sprOS2 = value;
                if ((object)_sprOS2 != null)
                {
                    _sprOS2.Advance += advanceHandler;
                    _sprOS2.Change += changeHandler;
                    _sprOS2.ComboCloseUp += comboCloseUpHandler;
                    ((System.Windows.Forms.Control)_sprOS2).MouseDown += mouseDownHandler;
                    ((System.Windows.Forms.Control)_sprOS2).Enter += enterHandler;
                    ((System.Windows.Forms.Control)_sprOS2).Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get { return _sprOS2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOS2_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtDTAA
        {
            get { return _txtDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler otherGrossIncomeHandler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                System.EventHandler winningFromLotteriesHandler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtDTAA != null)
                {
                    _txtDTAA.TextChanged -= otherGrossIncomeHandler;
                    _txtDTAA.TextChanged -= winningFromLotteriesHandler;
                }
                _txtDTAA = value;
                if (_txtDTAA != null)
                {
                    _txtDTAA.TextChanged += otherGrossIncomeHandler;
                    _txtDTAA.TextChanged += winningFromLotteriesHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
        {
            get { return _txtNetAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtNetAgriIncome_TextChanged);
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged -= textChangedHandler;
                }
                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label111
        {
            get { return _Label111; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label111 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
        {
            get { return _txtUnabsorbedAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtNetAgriIncome_TextChanged);
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= textChangedHandler;
                }
                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label189
        {
            get { return _Label189; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label189 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
        {
            get { return _txtExpenditureIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtNetAgriIncome_TextChanged);
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged -= textChangedHandler;
                }
                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label201
        {
            get { return _Label201; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label201 = value; }
        }
    }
}
