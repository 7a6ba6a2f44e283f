using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        //Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            InitializeComponentViewCreate();
            TabPage22 = new System.Windows.Forms.TabPage();
            Label419 = new System.Windows.Forms.Label();
            Label612 = new System.Windows.Forms.Label();
            Label635 = new System.Windows.Forms.Label();
            Label636 = new System.Windows.Forms.Label();
            Label637 = new System.Windows.Forms.Label();
            Label639 = new System.Windows.Forms.Label();
            Label641 = new System.Windows.Forms.Label();
            Label642 = new System.Windows.Forms.Label();
            Label643 = new System.Windows.Forms.Label();
            Label644 = new System.Windows.Forms.Label();
            Label655 = new System.Windows.Forms.Label();
            _lblDITLogin = new System.Windows.Forms.Label();
            _lblDITLogin.Click += new EventHandler(lblDITLogin_Click);
            Label638 = new System.Windows.Forms.Label();
            Label656 = new System.Windows.Forms.Label();
            _txtTotSurcharge = new System.Windows.Forms.TextBox();
            Label658 = new System.Windows.Forms.Label();
            _txtSurcharge25 = new System.Windows.Forms.TextBox();
            _txtSurcharge25.TextChanged += new EventHandler(txtSurcharge25_TextChanged);
            Label657 = new System.Windows.Forms.Label();
            Label155 = new System.Windows.Forms.Label();
            Label666 = new System.Windows.Forms.Label();
            Label665 = new System.Windows.Forms.Label();
            Label664 = new System.Windows.Forms.Label();
            Label663 = new System.Windows.Forms.Label();
            Label662 = new System.Windows.Forms.Label();
            Label661 = new System.Windows.Forms.Label();
            Label659 = new System.Windows.Forms.Label();
            Label427 = new System.Windows.Forms.Label();
            _txtSchAITotal = new System.Windows.Forms.TextBox();
            _txtSchAITotal.TextChanged += new EventHandler(txtSchAITotal_TextChanged);
            _txtSchAIAgri = new System.Windows.Forms.TextBox();
            _txtSchAIAgri.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIInterest = new System.Windows.Forms.TextBox();
            _txtSchAIInterest.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIDivident = new System.Windows.Forms.TextBox();
            _txtSchAIDivident.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAICommission = new System.Windows.Forms.TextBox();
            _txtSchAICommission.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIRent = new System.Windows.Forms.TextBox();
            _txtSchAIRent.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIIncidental = new System.Windows.Forms.TextBox();
            _txtSchAIIncidental.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIMainObject = new System.Windows.Forms.TextBox();
            _txtSchAIMainObject.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _txtSchAIOthers = new System.Windows.Forms.TextBox();
            _txtSchAIOthers.TextChanged += new EventHandler(txtSchAIOthers_TextChanged);
            _TabPage22.SuspendLayout();
            this.SuspendLayout();
            // 
            // TabPage22
            // 
            TabPage22.Controls.Add(Label419);
            TabPage22.Controls.Add(Label612);
            TabPage22.Controls.Add(Label635);
            TabPage22.Controls.Add(Label636);
            TabPage22.Controls.Add(Label637);
            TabPage22.Controls.Add(Label639);
            TabPage22.Controls.Add(Label641);
            TabPage22.Controls.Add(Label642);
            TabPage22.Controls.Add(Label643);
            TabPage22.Controls.Add(Label644);
            TabPage22.Controls.Add(Label655);
            TabPage22.Controls.Add(_lblDITLogin);
            TabPage22.Controls.Add(Label638);
            TabPage22.Controls.Add(Label656);
            TabPage22.Controls.Add(_txtTotSurcharge);
            TabPage22.Controls.Add(Label658);
            TabPage22.Controls.Add(_txtSurcharge25);
            TabPage22.Controls.Add(Label657);
            TabPage22.Controls.Add(Label155);
            TabPage22.Controls.Add(Label666);
            TabPage22.Controls.Add(Label665);
            TabPage22.Controls.Add(Label664);
            TabPage22.Controls.Add(Label663);
            TabPage22.Controls.Add(Label662);
            TabPage22.Controls.Add(Label661);
            TabPage22.Controls.Add(Label659);
            TabPage22.Controls.Add(Label427);
            TabPage22.Controls.Add(_txtSchAITotal);
            TabPage22.Controls.Add(_txtSchAIAgri);
            TabPage22.Controls.Add(_txtSchAIInterest);
            TabPage22.Controls.Add(_txtSchAIDivident);
            TabPage22.Controls.Add(_txtSchAICommission);
            TabPage22.Controls.Add(_txtSchAIRent);
            TabPage22.Controls.Add(_txtSchAIIncidental);
            TabPage22.Controls.Add(_txtSchAIMainObject);
            TabPage22.Controls.Add(_txtSchAIOthers);
            TabPage22.Location = new System.Drawing.Point(4, 22);
            TabPage22.Name = "TabPage22";
            TabPage22.Padding = new System.Windows.Forms.Padding(3);
            TabPage22.Size = new System.Drawing.Size(195, 123);
            TabPage22.TabIndex = 1;
            TabPage22.Text = "EI21";
            TabPage22.UseVisualStyleBackColor = true;
            // 
            // Label419
            // 
            Label419.BackColor = System.Drawing.SystemColors.ScrollBar;
            Label419.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label419.Location = new System.Drawing.Point(-8, 735);
            Label419.Name = "Label419";
            Label419.Size = new System.Drawing.Size(197, 14);
            Label419.TabIndex = 188;
            Label419.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label612
            // 
            Label612.BackColor = System.Drawing.SystemColors.ScrollBar;
            Label612.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label612.Location = new System.Drawing.Point(-37, 705);
            Label612.Name = "Label612";
            Label612.Size = new System.Drawing.Size(267, 14);
            Label612.TabIndex = 185;
            Label612.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label635
            // 
            Label635.BackColor = System.Drawing.Color.PaleGreen;
            Label635.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label635.Location = new System.Drawing.Point(43, 0);
            Label635.Name = "Label635";
            Label635.Size = new System.Drawing.Size(110, 20);
            Label635.TabIndex = 130;
            Label635.Text = "ii. 25% of Sch SI ";
            Label635.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label636
            // 
            Label636.BackColor = System.Drawing.Color.PaleGreen;
            Label636.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label636.Location = new System.Drawing.Point(43, 39);
            Label636.Name = "Label636";
            Label636.Size = new System.Drawing.Size(110, 20);
            Label636.TabIndex = 126;
            Label636.Text = "Agricultural Income";
            Label636.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label637
            // 
            Label637.BackColor = System.Drawing.Color.PaleGreen;
            Label637.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label637.Location = new System.Drawing.Point(43, 59);
            Label637.Name = "Label637";
            Label637.Size = new System.Drawing.Size(110, 20);
            Label637.TabIndex = 131;
            Label637.Text = "Interest";
            Label637.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label639
            // 
            Label639.BackColor = System.Drawing.Color.PaleGreen;
            Label639.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label639.Location = new System.Drawing.Point(43, 80);
            Label639.Name = "Label639";
            Label639.Size = new System.Drawing.Size(110, 20);
            Label639.TabIndex = 127;
            Label639.Text = "Dividends ";
            Label639.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label641
            // 
            Label641.BackColor = System.Drawing.Color.PaleGreen;
            Label641.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label641.Location = new System.Drawing.Point(43, 100);
            Label641.Name = "Label641";
            Label641.Size = new System.Drawing.Size(110, 20);
            Label641.TabIndex = 132;
            Label641.Text = "Commission";
            Label641.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label642
            // 
            Label642.BackColor = System.Drawing.Color.PaleGreen;
            Label642.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label642.Location = new System.Drawing.Point(43, 121);
            Label642.Name = "Label642";
            Label642.Size = new System.Drawing.Size(110, 20);
            Label642.TabIndex = 128;
            Label642.Text = "Rent";
            Label642.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label643
            // 
            Label643.BackColor = System.Drawing.Color.PaleGreen;
            Label643.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label643.Location = new System.Drawing.Point(43, 141);
            Label643.Name = "Label643";
            Label643.Size = new System.Drawing.Size(110, 20);
            Label643.TabIndex = 133;
            Label643.Text = "Incidental to transfer";
            Label643.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label644
            // 
            Label644.BackColor = System.Drawing.Color.PaleGreen;
            Label644.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label644.Location = new System.Drawing.Point(43, 161);
            Label644.Name = "Label644";
            Label644.Size = new System.Drawing.Size(110, 20);
            Label644.TabIndex = 129;
            Label644.Text = "Main object to REIT";
            Label644.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label655
            // 
            Label655.BackColor = System.Drawing.Color.PaleGreen;
            Label655.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label655.Location = new System.Drawing.Point(292, 38);
            Label655.Name = "Label655";
            Label655.Size = new System.Drawing.Size(170, 22);
            Label655.TabIndex = 22;
            Label655.Text = "115A(1)(b)/115AD(1)(b)";
            Label655.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // _lblDITLogin
            // 
            _lblDITLogin.BackColor = System.Drawing.SystemColors.ButtonShadow;
            _lblDITLogin.Cursor = System.Windows.Forms.Cursors.Hand;
            _lblDITLogin.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            _lblDITLogin.ForeColor = System.Drawing.Color.Blue;
            _lblDITLogin.Location = new System.Drawing.Point(5, 475);
            _lblDITLogin.Name = "_lblDITLogin";
            _lblDITLogin.Size = new System.Drawing.Size(184, 16);
            _lblDITLogin.TabIndex = 323;
            _lblDITLogin.Text = "Please click here to get Download Excel for Foreign Asset";
            _lblDITLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label638
            // 
            Label638.BackColor = System.Drawing.Color.PaleGreen;
            Label638.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label638.Location = new System.Drawing.Point(118, 190);
            Label638.Name = "Label638";
            Label638.Size = new System.Drawing.Size(167, 26);
            Label638.TabIndex = 134;
            Label638.Text = "Taxable in India @ Normal rate";
            Label638.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label656
            // 
            Label656.BackColor = System.Drawing.Color.PaleGreen;
            Label656.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label656.Location = new System.Drawing.Point(2, 333);
            Label656.Name = "Label656";
            Label656.Size = new System.Drawing.Size(273, 40);
            Label656.TabIndex = 143;
            Label656.Text = "Invalid Character";
            Label656.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            Label656.Visible = false;
            // 
            // _txtTotSurcharge
            // 
            _txtTotSurcharge.BackColor = System.Drawing.Color.Wheat;
            _txtTotSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtTotSurcharge.CausesValidation = false;
            _txtTotSurcharge.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtTotSurcharge.Location = new System.Drawing.Point(393, 59);
            _txtTotSurcharge.Name = "_txtTotSurcharge";
            _txtTotSurcharge.ReadOnly = true;
            _txtTotSurcharge.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtTotSurcharge.Size = new System.Drawing.Size(50, 20);
            _txtTotSurcharge.TabIndex = 155;
            _txtTotSurcharge.Text = "0";
            _txtTotSurcharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label658
            // 
            Label658.BackColor = System.Drawing.Color.PaleGreen;
            Label658.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label658.Location = new System.Drawing.Point(-9, 19);
            Label658.Name = "Label658";
            Label658.Size = new System.Drawing.Size(63, 60);
            Label658.TabIndex = 22;
            Label658.Text = "Surcharge @ 25% of income tax on \"Asset located outside India\"";
            Label658.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // _txtSurcharge25
            // 
            _txtSurcharge25.BackColor = System.Drawing.Color.White;
            _txtSurcharge25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSurcharge25.CausesValidation = false;
            _txtSurcharge25.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSurcharge25.Location = new System.Drawing.Point(63, 45);
            _txtSurcharge25.Name = "_txtSurcharge25";
            _txtSurcharge25.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSurcharge25.Size = new System.Drawing.Size(90, 20);
            _txtSurcharge25.TabIndex = 154;
            _txtSurcharge25.Text = "0";
            _txtSurcharge25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label657
            // 
            Label657.BackColor = System.Drawing.Color.PaleGreen;
            Label657.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label657.Location = new System.Drawing.Point(67, 0);
            Label657.Name = "Label657";
            Label657.Size = new System.Drawing.Size(281, 40);
            Label657.TabIndex = 22;
            Label657.Text = "115A(1)(b)/115AD(1)(b)";
            Label657.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label155
            // 
            Label155.AutoSize = true;
            Label155.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.5F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            Label155.Location = new System.Drawing.Point(218, 231);
            Label155.Name = "Label155";
            Label155.Size = new System.Drawing.Size(232, 34);
            Label155.TabIndex = 22;
            Label155.Text = "Income estimated through the modes other than \r\nspecified under 115AD(1) of the IT" + "Act";
            Label155.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            Label155.Visible = false;
            // 
            // Label666
            // 
            Label666.BackColor = System.Drawing.Color.PaleGreen;
            Label666.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label666.Location = new System.Drawing.Point(681, 142);
            Label666.Name = "Label666";
            Label666.Size = new System.Drawing.Size(65, 20);
            Label666.TabIndex = 135;
            Label666.Text = "(L)";
            Label666.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label665
            // 
            Label665.BackColor = System.Drawing.Color.PaleGreen;
            Label665.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label665.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.5F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            Label665.Location = new System.Drawing.Point(8, 7);
            Label665.Name = "Label665";
            Label665.Size = new System.Drawing.Size(319, 40);
            Label665.TabIndex = 145;
            Label665.Text = "EXEMPT INCOME OF SPECIFIED FUND [SEC.10(4D)] [in case of Non-Resident, Income of " +
    "US Citizen]";
            Label665.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label664
            // 
            Label664.BackColor = System.Drawing.Color.PaleGreen;
            Label664.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label664.Location = new System.Drawing.Point(313, 0);
            Label664.Name = "Label664";
            Label664.Size = new System.Drawing.Size(49, 20);
            Label664.TabIndex = 139;
            Label664.Text = "(B)";
            Label664.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label663
            // 
            Label663.BackColor = System.Drawing.Color.PaleGreen;
            Label663.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label663.Location = new System.Drawing.Point(512, 122);
            Label663.Name = "Label663";
            Label663.Size = new System.Drawing.Size(65, 20);
            Label663.TabIndex = 136;
            Label663.Text = "(H)";
            Label663.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label662
            // 
            Label662.BackColor = System.Drawing.Color.PaleGreen;
            Label662.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label662.Location = new System.Drawing.Point(512, 142);
            Label662.Name = "Label662";
            Label662.Size = new System.Drawing.Size(65, 20);
            Label662.TabIndex = 137;
            Label662.Text = "(I)";
            Label662.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label661
            // 
            Label661.BackColor = System.Drawing.Color.PaleGreen;
            Label661.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Label661.Location = new System.Drawing.Point(43, 19);
            Label661.Name = "Label661";
            Label661.Size = new System.Drawing.Size(110, 20);
            Label661.TabIndex = 124;
            Label661.Text = "Total";
            Label661.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label659
            // 
            Label659.AutoSize = true;
            Label659.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.5F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            Label659.Location = new System.Drawing.Point(13, 404);
            Label659.Name = "Label659";
            Label659.Size = new System.Drawing.Size(174, 27);
            Label659.TabIndex = 22;
            Label659.Text = "115A(1)(b)/115AD(1)(b)\r\nIncome Estimated as per business omst 44D of IT";
            Label659.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            Label659.Visible = false;
            // 
            // Label427
            // 
            Label427.AutoSize = true;
            Label427.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.5F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            Label427.Location = new System.Drawing.Point(213, 203);
            Label427.Name = "Label427";
            Label427.Size = new System.Drawing.Size(215, 27);
            Label427.TabIndex = 22;
            Label427.Text = "Income estimated through the modes specified \r\nunder 115AD(1) of the IT Act";
            Label427.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            Label427.Visible = false;
            // 
            // _txtSchAITotal
            // 
            _txtSchAITotal.BackColor = System.Drawing.Color.Wheat;
            _txtSchAITotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAITotal.CausesValidation = false;
            _txtSchAITotal.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAITotal.Location = new System.Drawing.Point(153, 21);
            _txtSchAITotal.Name = "_txtSchAITotal";
            _txtSchAITotal.ReadOnly = true;
            _txtSchAITotal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAITotal.Size = new System.Drawing.Size(110, 20);
            _txtSchAITotal.TabIndex = 153;
            _txtSchAITotal.Text = "0";
            _txtSchAITotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIAgri
            // 
            _txtSchAIAgri.BackColor = System.Drawing.Color.White;
            _txtSchAIAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIAgri.CausesValidation = false;
            _txtSchAIAgri.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIAgri.Location = new System.Drawing.Point(153, 41);
            _txtSchAIAgri.Name = "_txtSchAIAgri";
            _txtSchAIAgri.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIAgri.Size = new System.Drawing.Size(110, 20);
            _txtSchAIAgri.TabIndex = 147;
            _txtSchAIAgri.Text = "0";
            _txtSchAIAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIInterest
            // 
            _txtSchAIInterest.BackColor = System.Drawing.Color.White;
            _txtSchAIInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIInterest.CausesValidation = false;
            _txtSchAIInterest.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIInterest.Location = new System.Drawing.Point(153, 61);
            _txtSchAIInterest.Name = "_txtSchAIInterest";
            _txtSchAIInterest.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIInterest.Size = new System.Drawing.Size(110, 20);
            _txtSchAIInterest.TabIndex = 148;
            _txtSchAIInterest.Text = "0";
            _txtSchAIInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIDivident
            // 
            _txtSchAIDivident.BackColor = System.Drawing.Color.White;
            _txtSchAIDivident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIDivident.CausesValidation = false;
            _txtSchAIDivident.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIDivident.Location = new System.Drawing.Point(153, 82);
            _txtSchAIDivident.Name = "_txtSchAIDivident";
            _txtSchAIDivident.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIDivident.Size = new System.Drawing.Size(110, 20);
            _txtSchAIDivident.TabIndex = 149;
            _txtSchAIDivident.Text = "0";
            _txtSchAIDivident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAICommission
            // 
            _txtSchAICommission.BackColor = System.Drawing.Color.White;
            _txtSchAICommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAICommission.CausesValidation = false;
            _txtSchAICommission.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAICommission.Location = new System.Drawing.Point(153, 102);
            _txtSchAICommission.Name = "_txtSchAICommission";
            _txtSchAICommission.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAICommission.Size = new System.Drawing.Size(110, 20);
            _txtSchAICommission.TabIndex = 150;
            _txtSchAICommission.Text = "0";
            _txtSchAICommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIRent
            // 
            _txtSchAIRent.BackColor = System.Drawing.Color.White;
            _txtSchAIRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIRent.CausesValidation = false;
            _txtSchAIRent.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIRent.Location = new System.Drawing.Point(153, 123);
            _txtSchAIRent.Name = "_txtSchAIRent";
            _txtSchAIRent.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIRent.Size = new System.Drawing.Size(110, 20);
            _txtSchAIRent.TabIndex = 151;
            _txtSchAIRent.Text = "0";
            _txtSchAIRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIIncidental
            // 
            _txtSchAIIncidental.BackColor = System.Drawing.Color.White;
            _txtSchAIIncidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIIncidental.CausesValidation = false;
            _txtSchAIIncidental.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIIncidental.Location = new System.Drawing.Point(153, 143);
            _txtSchAIIncidental.Name = "_txtSchAIIncidental";
            _txtSchAIIncidental.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIIncidental.Size = new System.Drawing.Size(110, 20);
            _txtSchAIIncidental.TabIndex = 152;
            _txtSchAIIncidental.Text = "0";
            _txtSchAIIncidental.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIMainObject
            // 
            _txtSchAIMainObject.BackColor = System.Drawing.Color.White;
            _txtSchAIMainObject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIMainObject.CausesValidation = false;
            _txtSchAIMainObject.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIMainObject.Location = new System.Drawing.Point(153, 163);
            _txtSchAIMainObject.Name = "_txtSchAIMainObject";
            _txtSchAIMainObject.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIMainObject.Size = new System.Drawing.Size(110, 20);
            _txtSchAIMainObject.TabIndex = 146;
            _txtSchAIMainObject.Text = "0";
            _txtSchAIMainObject.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // _txtSchAIOthers
            // 
            _txtSchAIOthers.AcceptsReturn = true;
            _txtSchAIOthers.BackColor = System.Drawing.Color.White;
            _txtSchAIOthers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            _txtSchAIOthers.CausesValidation = false;
            _txtSchAIOthers.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            _txtSchAIOthers.Location = new System.Drawing.Point(153, 183);
            _txtSchAIOthers.Multiline = true;
            _txtSchAIOthers.Name = "_txtSchAIOthers";
            _txtSchAIOthers.RightToLeft = System.Windows.Forms.RightToLeft.No;
            _txtSchAIOthers.Size = new System.Drawing.Size(110, 40);
            _txtSchAIOthers.TabIndex = 144;
            // 
            // frmITR7U_25
            // 
            this.components = new System.ComponentModel.Container();
            AutoScaleDimensions = new System.Drawing.SizeF(96.0F, 96.0F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            ClientSize = new System.Drawing.Size(294, 265);
            Name = "frmITR7U_25";
            Text = "ITR7_21";
            TabPage22.ResumeLayout(false);
            TabPage22.PerformLayout();
            this.ResumeLayout(false);
            InitializeComponentView();
        }

        private System.Windows.Forms.Label _Label419;

        internal virtual System.Windows.Forms.Label Label419
        {
            get
            {
                return _Label419;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label419 = value;
            }
        }

        private System.Windows.Forms.Label _Label612;

        internal virtual System.Windows.Forms.Label Label612
        {
            get
            {
                return _Label612;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label612 = value;
            }
        }

        private System.Windows.Forms.Label _Label635;

        internal virtual System.Windows.Forms.Label Label635
        {
            get
            {
                return _Label635;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label635 = value;
            }
        }

        private System.Windows.Forms.Label _Label636;

        internal virtual System.Windows.Forms.Label Label636
        {
            get
            {
                return _Label636;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label636 = value;
            }
        }

        private System.Windows.Forms.Label _Label637;

        internal virtual System.Windows.Forms.Label Label637
        {
            get
            {
                return _Label637;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label637 = value;
            }
        }

        private System.Windows.Forms.Label _Label639;

        internal virtual System.Windows.Forms.Label Label639
        {
            get
            {
                return _Label639;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label639 = value;
            }
        }

        private System.Windows.Forms.Label _Label641;

        internal virtual System.Windows.Forms.Label Label641
        {
            get
            {
                return _Label641;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label641 = value;
            }
        }

        private System.Windows.Forms.Label _Label642;

        internal virtual System.Windows.Forms.Label Label642
        {
            get
            {
                return _Label642;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label642 = value;
            }
        }

        private System.Windows.Forms.Label _Label643;

        internal virtual System.Windows.Forms.Label Label643
        {
            get
            {
                return _Label643;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label643 = value;
            }
        }

        private System.Windows.Forms.Label _Label644;

        internal virtual System.Windows.Forms.Label Label644
        {
            get
            {
                return _Label644;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label644 = value;
            }
        }

        private System.Windows.Forms.Label _Label655;

        internal virtual System.Windows.Forms.Label Label655
        {
            get
            {
                return _Label655;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label655 = value;
            }
        }

        private System.Windows.Forms.Label _lblDITLogin;

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        private System.Windows.Forms.Label _Label638;

        internal virtual System.Windows.Forms.Label Label638
        {
            get
            {
                return _Label638;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label638 = value;
            }
        }

        private System.Windows.Forms.Label _Label656;

        internal virtual System.Windows.Forms.Label Label656
        {
            get
            {
                return _Label656;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label656 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotSurcharge;

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotSurcharge = value;
            }
        }

        private System.Windows.Forms.Label _Label658;

        internal virtual System.Windows.Forms.Label Label658
        {
            get
            {
                return _Label658;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label658 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSurcharge25;

        internal virtual System.Windows.Forms.TextBox txtSurcharge25
        {
            get
            {
                return _txtSurcharge25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSurcharge25 != null)
                {
                    _txtSurcharge25.TextChanged -= txtSurcharge25_TextChanged;
                }

                _txtSurcharge25 = value;
                if (_txtSurcharge25 != null)
                {
                    _txtSurcharge25.TextChanged += txtSurcharge25_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label657;

        internal virtual System.Windows.Forms.Label Label657
        {
            get
            {
                return _Label657;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label657 = value;
            }
        }

        private System.Windows.Forms.Label _Label155;

        internal virtual System.Windows.Forms.Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        private System.Windows.Forms.Label _Label666;

        internal virtual System.Windows.Forms.Label Label666
        {
            get
            {
                return _Label666;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label666 = value;
            }
        }

        private System.Windows.Forms.Label _Label665;

        internal virtual System.Windows.Forms.Label Label665
        {
            get
            {
                return _Label665;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label665 = value;
            }
        }

        private System.Windows.Forms.Label _Label664;

        internal virtual System.Windows.Forms.Label Label664
        {
            get
            {
                return _Label664;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label664 = value;
            }
        }

        private System.Windows.Forms.Label _Label663;

        internal virtual System.Windows.Forms.Label Label663
        {
            get
            {
                return _Label663;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label663 = value;
            }
        }

        private System.Windows.Forms.Label _Label662;

        internal virtual System.Windows.Forms.Label Label662
        {
            get
            {
                return _Label662;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label662 = value;
            }
        }

        private System.Windows.Forms.Label _Label661;

        internal virtual System.Windows.Forms.Label Label661
        {
            get
            {
                return _Label661;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label661 = value;
            }
        }

        private System.Windows.Forms.Label _Label659;

        internal virtual System.Windows.Forms.Label Label659
        {
            get
            {
                return _Label659;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label659 = value;
            }
        }

        private System.Windows.Forms.Label _Label427;

        internal virtual System.Windows.Forms.Label Label427
        {
            get
            {
                return _Label427;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchAITotal;

        internal virtual System.Windows.Forms.TextBox txtSchAITotal
        {
            get
            {
                return _txtSchAITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAITotal != null)
                {
                    _txtSchAITotal.TextChanged -= txtSchAITotal_TextChanged;
                }

                _txtSchAITotal = value;
                if (_txtSchAITotal != null)
                {
                    _txtSchAITotal.TextChanged += txtSchAITotal_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIAgri;

        internal virtual System.Windows.Forms.TextBox txtSchAIAgri
        {
            get
            {
                return _txtSchAIAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIAgri != null)
                {
                    _txtSchAIAgri.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIAgri = value;
                if (_txtSchAIAgri != null)
                {
                    _txtSchAIAgri.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIInterest;

        internal virtual System.Windows.Forms.TextBox txtSchAIInterest
        {
            get
            {
                return _txtSchAIInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIInterest != null)
                {
                    _txtSchAIInterest.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIInterest = value;
                if (_txtSchAIInterest != null)
                {
                    _txtSchAIInterest.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIDivident;

        internal virtual System.Windows.Forms.TextBox txtSchAIDivident
        {
            get
            {
                return _txtSchAIDivident;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIDivident != null)
                {
                    _txtSchAIDivident.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIDivident = value;
                if (_txtSchAIDivident != null)
                {
                    _txtSchAIDivident.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAICommission;

        internal virtual System.Windows.Forms.TextBox txtSchAICommission
        {
            get
            {
                return _txtSchAICommission;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAICommission != null)
                {
                    _txtSchAICommission.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAICommission = value;
                if (_txtSchAICommission != null)
                {
                    _txtSchAICommission.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIRent;

        internal virtual System.Windows.Forms.TextBox txtSchAIRent
        {
            get
            {
                return _txtSchAIRent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIRent != null)
                {
                    _txtSchAIRent.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIRent = value;
                if (_txtSchAIRent != null)
                {
                    _txtSchAIRent.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIIncidental;

        internal virtual System.Windows.Forms.TextBox txtSchAIIncidental
        {
            get
            {
                return _txtSchAIIncidental;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIIncidental != null)
                {
                    _txtSchAIIncidental.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIIncidental = value;
                if (_txtSchAIIncidental != null)
                {
                    _txtSchAIIncidental.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIMainObject;

        internal virtual System.Windows.Forms.TextBox txtSchAIMainObject
        {
            get
            {
                return _txtSchAIMainObject;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIMainObject != null)
                {
                    _txtSchAIMainObject.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIMainObject = value;
                if (_txtSchAIMainObject != null)
                {
                    _txtSchAIMainObject.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSchAIOthers;

        internal virtual System.Windows.Forms.TextBox txtSchAIOthers
        {
            get
            {
                return _txtSchAIOthers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIOthers != null)
                {
                    _txtSchAIOthers.TextChanged -= txtSchAIOthers_TextChanged;
                    _txtSchAIOthers.TextChanged -= txtSchAIOthers_TextChanged;
                }

                _txtSchAIOthers = value;
                if (_txtSchAIOthers != null)
                {
                    _txtSchAIOthers.TextChanged += txtSchAIOthers_TextChanged;
                    _txtSchAIOthers.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TabPage _TabPage22;

        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchER;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchER
        {
            get
            {
                return _sprSchER;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchER != null)
                {
                    _sprSchER.ButtonClicked -= sprSchER_ButtonClicked;
                    _sprSchER.Change -= sprSchER_Change;
                }

                _sprSchER = value;
                if (_sprSchER != null)
                {
                    _sprSchER.ButtonClicked += sprSchER_ButtonClicked;
                    _sprSchER.Change += sprSchER_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchER_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchER_Sheet1
        {
            get
            {
                return _sprSchER_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchER_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOtherDonation;

        internal virtual System.Windows.Forms.TextBox txtOtherDonation
        {
            get
            {
                return _txtOtherDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherDonation != null)
                {
                    _txtOtherDonation.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }

                _txtOtherDonation = value;
                if (_txtOtherDonation != null)
                {
                    _txtOtherDonation.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtGrantsReceivedFormGovt;

        internal virtual System.Windows.Forms.TextBox txtGrantsReceivedFormGovt
        {
            get
            {
                return _txtGrantsReceivedFormGovt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrantsReceivedFormGovt != null)
                {
                    _txtGrantsReceivedFormGovt.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }

                _txtGrantsReceivedFormGovt = value;
                if (_txtGrantsReceivedFormGovt != null)
                {
                    _txtGrantsReceivedFormGovt.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label536;

        internal virtual System.Windows.Forms.Label Label536
        {
            get
            {
                return _Label536;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtGrantsReceivedFromCompanie;

        internal virtual System.Windows.Forms.TextBox txtGrantsReceivedFromCompanie
        {
            get
            {
                return _txtGrantsReceivedFromCompanie;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrantsReceivedFromCompanie != null)
                {
                    _txtGrantsReceivedFromCompanie.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }

                _txtGrantsReceivedFromCompanie = value;
                if (_txtGrantsReceivedFromCompanie != null)
                {
                    _txtGrantsReceivedFromCompanie.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label676;

        internal virtual System.Windows.Forms.Label Label676
        {
            get
            {
                return _Label676;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label676 = value;
            }
        }

        private System.Windows.Forms.Label _Label678;

        internal virtual System.Windows.Forms.Label Label678
        {
            get
            {
                return _Label678;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label678 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOthCurpusTotal;

        internal virtual System.Windows.Forms.TextBox txtOthCurpusTotal
        {
            get
            {
                return _txtOthCurpusTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthCurpusTotal != null)
                {
                    _txtOthCurpusTotal.TextChanged -= txtCorpusFundDonation_TextChanged;
                }

                _txtOthCurpusTotal = value;
                if (_txtOthCurpusTotal != null)
                {
                    _txtOthCurpusTotal.TextChanged += txtCorpusFundDonation_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label677;

        internal virtual System.Windows.Forms.Label Label677
        {
            get
            {
                return _Label677;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label677 = value;
            }
        }

        private System.Windows.Forms.Label _Label680;

        internal virtual System.Windows.Forms.Label Label680
        {
            get
            {
                return _Label680;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label680 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch115TDetail;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch115TDetail
        {
            get
            {
                return _sprSch115TDetail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSch115TDetail != null)
                {
                    _sprSch115TDetail.Change -= sprSch115TDetail_Change;
                }

                _sprSch115TDetail = value;
                if (_sprSch115TDetail != null)
                {
                    _sprSch115TDetail.Change += sprSch115TDetail_Change;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOtherAudit;

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAudit
        {
            get
            {
                return _sprOtherAudit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOtherAudit != null)
                {
                    _sprOtherAudit.Advance -= sprOtherAudit_Advance;
                }

                _sprOtherAudit = value;
                if (_sprOtherAudit != null)
                {
                    _sprOtherAudit.Advance += sprOtherAudit_Advance;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOtherAudit_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAudit_Sheet1
        {
            get
            {
                return _sprOtherAudit_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherAudit_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label544;

        internal virtual System.Windows.Forms.Label Label544
        {
            get
            {
                return _Label544;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label544 = value;
            }
        }

        private System.Windows.Forms.Label _Label679;

        internal virtual System.Windows.Forms.Label Label679
        {
            get
            {
                return _Label679;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label679 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprMember;

        internal virtual FarPoint.Win.Spread.FpSpread sprMember
        {
            get
            {
                return _sprMember;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMember != null)
                {
                    _sprMember.Advance -= sprMember_Advance;
                }

                _sprMember = value;
                if (_sprMember != null)
                {
                    _sprMember.Advance += sprMember_Advance;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprMember_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprMember_Sheet1
        {
            get
            {
                return _sprMember_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMember_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch115TDetail_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch115TDetail_Sheet1
        {
            get
            {
                return _sprSch115TDetail_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch115TDetail_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprExmpIncomeUS1021;

        internal virtual FarPoint.Win.Spread.FpSpread sprExmpIncomeUS1021
        {
            get
            {
                return _sprExmpIncomeUS1021;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprExmpIncomeUS1021 != null)
                {
                    _sprExmpIncomeUS1021.Advance -= sprExmpIncomeUS1021_Advance;
                    _sprExmpIncomeUS1021.Change -= sprExmpIncomeUS1021_Change;
                    ((System.Windows.Forms.Control)_sprExmpIncomeUS1021).MouseHover -= sprExmpIncomeUS1021_MouseHover;
                }

                _sprExmpIncomeUS1021 = value;
                if (_sprExmpIncomeUS1021 != null)
                {
                    _sprExmpIncomeUS1021.Advance += sprExmpIncomeUS1021_Advance;
                    _sprExmpIncomeUS1021.Change += sprExmpIncomeUS1021_Change;
                    ((System.Windows.Forms.Control)_sprExmpIncomeUS1021).MouseHover += sprExmpIncomeUS1021_MouseHover;
                }
            }
        }
    }
}
