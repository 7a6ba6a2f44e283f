using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Web;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null) components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            InitializeComponentViewCreate();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(frmITR2_24));
            Panel3 = new Panel();
            TabControl1 = new TabControl();
            TabPage2 = new TabPage();
            btnPrev = new Button();
            btnNext = new Button();
            Panel1 = new Panel();
            TabPage3 = new TabPage();
            TabPage4 = new TabPage();
            TabPage5 = new TabPage();
            TabPage6 = new TabPage();
            TabPage7 = new TabPage();
            TabPage8 = new TabPage();
            TabPage9 = new TabPage();
            TabPage10 = new TabPage();
            TabPage11 = new TabPage();
            TabPage12 = new TabPage();
            TabPage13 = new TabPage();
            TabPage14 = new TabPage();
            ToolTip1 = new ToolTip();
            Label50 = new Label();
            Label49 = new Label();
            Label48 = new Label();
            Label47 = new Label();
            Label46 = new Label();
            Label45 = new Label();
            Label44 = new Label();
            Label43 = new Label();
            Label42 = new Label();
            Label41 = new Label();
            Label40 = new Label();
            Label39 = new Label();
            Label38 = new Label();
            Label37 = new Label();
            Label36 = new Label();
            Label35 = new Label();
            Label60 = new Label();
            Label59 = new Label();
            Label58 = new Label();
            Label57 = new Label();
            Label56 = new Label();
            Label55 = new Label();
            Label54 = new Label();
            Label52 = new Label();
            Label51 = new Label();
            Label61 = new Label();
            txtCGIncome = new TextBox();
            txtLTCG = new TextBox();
            txtLTCG20Per = new TextBox();
            txtLTCG10Per = new TextBox();
            txtTotalSTCG = new TextBox();
            txtSTCG30Per = new TextBox();
            txtSTCG15Per = new TextBox();
            txtHPIncome = new TextBox();
            txtSalIncome = new TextBox();
            txtBalanceTotalIncome = new TextBox();
            txtDeductionChapVIA = new TextBox();
            txtSplIncome = new TextBox();
            txtGrossTotalIncome = new TextBox();
            txtBfLossesSetOff = new TextBox();
            txtBalanceAftSetOff = new TextBox();
            TabControl1.SuspendLayout();
            TabPage2.SuspendLayout();
            SuspendLayout();
            // 
            // Panel3
            // 
            Panel3.Location = new Point(8320, 16);
            Panel3.Name = "Panel3";
            Panel3.Size = new Size(200, 100);
            Panel3.TabIndex = 1;
            // 
            // TabControl1
            // 
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Controls.Add(TabPage4);
            TabControl1.Controls.Add(TabPage5);
            TabControl1.Controls.Add(TabPage6);
            TabControl1.Controls.Add(TabPage7);
            TabControl1.Controls.Add(TabPage8);
            TabControl1.Controls.Add(TabPage9);
            TabControl1.Controls.Add(TabPage10);
            TabControl1.Controls.Add(TabPage11);
            TabControl1.Controls.Add(TabPage12);
            TabControl1.Controls.Add(TabPage13);
            TabControl1.Controls.Add(TabPage14);
            TabControl1.Font = new Font("Microsoft Sans Serif", 9.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            TabControl1.ItemSize = new Size(50, 18);
            TabControl1.Location = new Point(7, 5);
            TabControl1.Multiline = true;
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new Size(1114, 698);
            TabControl1.TabIndex = 2;
            // 
            // TabPage2
            // 
            TabPage2.BackColor = SystemColors.Control;
            TabPage2.Controls.Add(btnPrev);
            TabPage2.Controls.Add(btnNext);
            TabPage2.Controls.Add(Panel1);
            TabPage2.Location = new Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new Padding(3);
            TabPage2.Size = new Size(1106, 672);
            TabPage2.TabIndex = 1;
            // 
            // btnPrev
            // 
            btnPrev.Font = new Font("Cambria", 12.0f);
            btnPrev.Location = new Point(960, 604);
            btnPrev.Name = "btnPrev";
            btnPrev.Size = new Size(113, 55);
            btnPrev.TabIndex = 31;
            btnPrev.Text = "<< Prev";
            btnPrev.UseVisualStyleBackColor = true;
            // 
            // btnNext
            // 
            btnNext.Font = new Font("Cambria", 12.0f);
            btnNext.Location = new Point(863, 604);
            btnNext.Name = "btnNext";
            btnNext.Size = new Size(107, 56);
            btnNext.TabIndex = 30;
            btnNext.Text = "Next >>";
            btnNext.UseVisualStyleBackColor = true;
            // 
            // Panel1
            // 
            Panel1.Location = new Point(-175, -97);
            Panel1.Name = "Panel1";
            Panel1.Size = new Size(1250, 801);
            Panel1.TabIndex = 0;
            // 
            // TabPage3
            // 
            TabPage3.BackColor = SystemColors.Control;
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(1106, 672);
            TabPage3.TabIndex = 2;
            // 
            // TabPage4
            // 
            TabPage4.BackColor = SystemColors.Control;
            TabPage4.Location = new Point(4, 22);
            TabPage4.Name = "TabPage4";
            TabPage4.Size = new Size(1106, 672);
            TabPage4.TabIndex = 3;
            // 
            // TabPage5
            // 
            TabPage5.BackColor = SystemColors.Control;
            TabPage5.Location = new Point(4, 22);
            TabPage5.Name = "TabPage5";
            TabPage5.Size = new Size(1106, 672);
            TabPage5.TabIndex = 4;
            // 
            // TabPage6
            // 
            TabPage6.BackColor = SystemColors.Control;
            TabPage6.Location = new Point(4, 22);
            TabPage6.Name = "TabPage6";
            TabPage6.Size = new Size(1106, 672);
            TabPage6.TabIndex = 5;
            // 
            // TabPage7
            // 
            TabPage7.BackColor = SystemColors.Control;
            TabPage7.Location = new Point(4, 22);
            TabPage7.Name = "TabPage7";
            TabPage7.Size = new Size(1106, 672);
            TabPage7.TabIndex = 6;
            // 
            // TabPage8
            // 
            TabPage8.BackColor = SystemColors.Control;
            TabPage8.Location = new Point(4, 22);
            TabPage8.Name = "TabPage8";
            TabPage8.Size = new Size(1106, 672);
            TabPage8.TabIndex = 7;
            // 
            // TabPage9
            // 
            TabPage9.BackColor = SystemColors.Control;
            TabPage9.Location = new Point(4, 22);
            TabPage9.Name = "TabPage9";
            TabPage9.Size = new Size(1106, 672);
            TabPage9.TabIndex = 8;
            // 
            // TabPage10
            // 
            TabPage10.BackColor = SystemColors.Control;
            TabPage10.Location = new Point(4, 22);
            TabPage10.Name = "TabPage10";
            TabPage10.Size = new Size(1106, 672);
            TabPage10.TabIndex = 9;
            // 
            // TabPage11
            // 
            TabPage11.BackColor = SystemColors.Control;
            TabPage11.Location = new Point(4, 22);
            TabPage11.Name = "TabPage11";
            TabPage11.Size = new Size(1106, 672);
            TabPage11.TabIndex = 10;
            // 
            // TabPage12
            // 
            TabPage12.BackColor = SystemColors.Control;
            TabPage12.Location = new Point(4, 22);
            TabPage12.Name = "TabPage12";
            TabPage12.Size = new Size(1106, 672);
            TabPage12.TabIndex = 11;
            // 
            // TabPage13
            // 
            TabPage13.BackColor = SystemColors.Control;
            TabPage13.Location = new Point(4, 22);
            TabPage13.Name = "TabPage13";
            TabPage13.Size = new Size(1106, 672);
            TabPage13.TabIndex = 12;
            TabPage13.Text = "Verification";
            // 
            // TabPage14
            // 
            TabPage14.BackColor = SystemColors.Control;
            TabPage14.Location = new Point(4, 22);
            TabPage14.Name = "TabPage14";
            TabPage14.Size = new Size(1106, 672);
            TabPage14.TabIndex = 13;
            // 
            // Label50
            // 
            Label50.BackColor = Color.White;
            Label50.BorderStyle = BorderStyle.FixedSingle;
            Label50.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label50.Location = new Point(496, 424);
            Label50.Name = "Label50";
            Label50.Size = new Size(158, 23);
            Label50.TabIndex = 411;
            Label50.Text = "Total of LTCG";
            Label50.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label49
            // 
            Label49.BackColor = Color.White;
            Label49.BorderStyle = BorderStyle.FixedSingle;
            Label49.Location = new Point(497, 398);
            Label49.Name = "Label49";
            Label49.Size = new Size(232, 23);
            Label49.TabIndex = 177;
            Label49.Text = "20% and other things";
            Label49.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label48
            // 
            Label48.BackColor = Color.White;
            Label48.BorderStyle = BorderStyle.FixedSingle;
            Label48.Location = new Point(497, 374);
            Label48.Name = "Label48";
            Label48.Size = new Size(253, 23);
            Label48.TabIndex = 176;
            Label48.Text = "10% without indexation";
            Label48.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label47
            // 
            Label47.BackColor = Color.White;
            Label47.BorderStyle = BorderStyle.FixedSingle;
            Label47.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label47.Location = new Point(496, 350);
            Label47.Name = "Label47";
            Label47.Size = new Size(158, 23);
            Label47.TabIndex = 175;
            Label47.Text = "Total of STCG";
            Label47.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label46
            // 
            Label46.BackColor = Color.White;
            Label46.BorderStyle = BorderStyle.FixedSingle;
            Label46.Location = new Point(497, 324);
            Label46.Name = "Label46";
            Label46.Size = new Size(232, 23);
            Label46.TabIndex = 172;
            Label46.Text = "30% and other things";
            Label46.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label45
            // 
            Label45.BackColor = Color.White;
            Label45.BorderStyle = BorderStyle.FixedSingle;
            Label45.Location = new Point(497, 300);
            Label45.Name = "Label45";
            Label45.Size = new Size(253, 23);
            Label45.TabIndex = 171;
            Label45.Text = "15%";
            Label45.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label44
            // 
            Label44.BackColor = Color.White;
            Label44.BorderStyle = BorderStyle.FixedSingle;
            Label44.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label44.Location = new Point(390, 213);
            Label44.Name = "Label44";
            Label44.Size = new Size(257, 23);
            Label44.TabIndex = 161;
            Label44.Text = "Total Income under Head";
            Label44.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label43
            // 
            Label43.BackColor = Color.White;
            Label43.BorderStyle = BorderStyle.FixedSingle;
            Label43.Location = new Point(390, 189);
            Label43.Name = "Label43";
            Label43.Size = new Size(32, 23);
            Label43.TabIndex = 160;
            Label43.Text = "b";
            Label43.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label42
            // 
            Label42.BackColor = Color.White;
            Label42.BorderStyle = BorderStyle.FixedSingle;
            Label42.Location = new Point(390, 166);
            Label42.Name = "Label42";
            Label42.Size = new Size(32, 23);
            Label42.TabIndex = 159;
            Label42.Text = "a";
            Label42.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label41
            // 
            Label41.BackColor = Color.White;
            Label41.BorderStyle = BorderStyle.FixedSingle;
            Label41.Location = new Point(423, 166);
            Label41.Name = "Label41";
            Label41.Size = new Size(224, 23);
            Label41.TabIndex = 153;
            Label41.Text = "Speculative";
            Label41.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label40
            // 
            Label40.BackColor = Color.White;
            Label40.BorderStyle = BorderStyle.FixedSingle;
            Label40.Location = new Point(423, 189);
            Label40.Name = "Label40";
            Label40.Size = new Size(224, 23);
            Label40.TabIndex = 154;
            Label40.Text = "Non Speculative";
            Label40.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label39
            // 
            Label39.BackColor = Color.White;
            Label39.BorderStyle = BorderStyle.FixedSingle;
            Label39.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label39.Location = new Point(8, 166);
            Label39.Name = "Label39";
            Label39.Size = new Size(62, 23);
            Label39.TabIndex = 152;
            Label39.Text = "Business ";
            Label39.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label38
            // 
            Label38.BackColor = Color.White;
            Label38.BorderStyle = BorderStyle.FixedSingle;
            Label38.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label38.Location = new Point(497, 95);
            Label38.Name = "Label38";
            Label38.Size = new Size(158, 23);
            Label38.TabIndex = 49;
            Label38.Text = "Total income under Head";
            Label38.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label37
            // 
            Label37.BackColor = Color.White;
            Label37.BorderStyle = BorderStyle.FixedSingle;
            Label37.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label37.Location = new Point(115, 95);
            Label37.Name = "Label37";
            Label37.Size = new Size(377, 23);
            Label37.TabIndex = 14;
            Label37.Text = "Long Term Capital Gain";
            Label37.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label36
            // 
            Label36.BackColor = Color.White;
            Label36.BorderStyle = BorderStyle.FixedSingle;
            Label36.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label36.Location = new Point(115, 71);
            Label36.Name = "Label36";
            Label36.Size = new Size(377, 23);
            Label36.TabIndex = 13;
            Label36.Text = "Short Term Capital Gain";
            Label36.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label35
            // 
            Label35.BackColor = Color.White;
            Label35.BorderStyle = BorderStyle.FixedSingle;
            Label35.Location = new Point(8, 71);
            Label35.Name = "Label35";
            Label35.Size = new Size(106, 47);
            Label35.TabIndex = 12;
            Label35.Text = "Capital Gains ";
            Label35.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label60
            // 
            Label60.BackColor = Color.White;
            Label60.BorderStyle = BorderStyle.FixedSingle;
            Label60.Location = new Point(8, 472);
            Label60.Name = "Label60";
            Label60.Size = new Size(384, 23);
            Label60.TabIndex = 39;
            Label60.Text = "Balance with set off ";
            Label60.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label59
            // 
            Label59.BackColor = Color.White;
            Label59.BorderStyle = BorderStyle.FixedSingle;
            Label59.Location = new Point(8, 448);
            Label59.Name = "Label59";
            Label59.Size = new Size(385, 23);
            Label59.TabIndex = 35;
            Label59.Text = "Balance of Gross Total Income";
            Label59.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label58
            // 
            Label58.BackColor = Color.White;
            Label58.BorderStyle = BorderStyle.FixedSingle;
            Label58.Location = new Point(8, 424);
            Label58.Name = "Label58";
            Label58.Size = new Size(384, 23);
            Label58.TabIndex = 32;
            Label58.Text = "Deductions under Chapter VIA ";
            Label58.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label57
            // 
            Label57.BackColor = Color.White;
            Label57.BorderStyle = BorderStyle.FixedSingle;
            Label57.Location = new Point(8, 400);
            Label57.Name = "Label57";
            Label57.Size = new Size(384, 23);
            Label57.TabIndex = 28;
            Label57.Text = "Gross Total Income ";
            Label57.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label56
            // 
            Label56.BackColor = Color.White;
            Label56.BorderStyle = BorderStyle.FixedSingle;
            Label56.Location = new Point(8, 376);
            Label56.Name = "Label56";
            Label56.Size = new Size(384, 23);
            Label56.TabIndex = 24;
            Label56.Text = "Income of any Specified nature ";
            Label56.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label55
            // 
            Label55.BackColor = Color.White;
            Label55.BorderStyle = BorderStyle.FixedSingle;
            Label55.Location = new Point(8, 352);
            Label55.Name = "Label55";
            Label55.Size = new Size(384, 23);
            Label55.TabIndex = 20;
            Label55.Text = "Balance Total Income ";
            Label55.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label54
            // 
            Label54.BackColor = Color.White;
            Label54.BorderStyle = BorderStyle.FixedSingle;
            Label54.Location = new Point(8, 328);
            Label54.Name = "Label54";
            Label54.Size = new Size(384, 23);
            Label54.TabIndex = 16;
            Label54.Text = "Income under the head Salaries ";
            Label54.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label52
            // 
            Label52.BackColor = Color.White;
            Label52.BorderStyle = BorderStyle.FixedSingle;
            Label52.Location = new Point(8, 304);
            Label52.Name = "Label52";
            Label52.Size = new Size(384, 23);
            Label52.TabIndex = 9;
            Label52.Text = "Income under the head House Property ";
            Label52.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label51
            // 
            Label51.BackColor = Color.White;
            Label51.FlatStyle = FlatStyle.Flat;
            Label51.Font = new Font("Arial", 11.0f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label51.Location = new Point(8, 272);
            Label51.Name = "Label51";
            Label51.Size = new Size(766, 23);
            Label51.TabIndex = 7;
            Label51.Text = "Statement of Total Income";
            Label51.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label61
            // 
            Label61.BackColor = Color.White;
            Label61.BorderStyle = BorderStyle.FixedSingle;
            Label61.Location = new Point(8, 496);
            Label61.Name = "Label61";
            Label61.Size = new Size(384, 23);
            Label61.TabIndex = 42;
            Label61.Text = "Balance brought forward from previous years to be set off";
            Label61.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // txtCGIncome
            // 
            txtCGIncome.BackColor = Color.White;
            txtCGIncome.CharacterCasing = CharacterCasing.Upper;
            txtCGIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtCGIncome.Location = new Point(653, 95);
            txtCGIncome.MaxLength = 12;
            txtCGIncome.Name = "txtCGIncome";
            txtCGIncome.Size = new Size(121, 22);
            txtCGIncome.TabIndex = 50;
            txtCGIncome.Text = "0";
            txtCGIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtLTCG
            // 
            txtLTCG.BackColor = Color.White;
            txtLTCG.CharacterCasing = CharacterCasing.Upper;
            txtLTCG.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtLTCG.Location = new Point(653, 424);
            txtLTCG.MaxLength = 12;
            txtLTCG.Name = "txtLTCG";
            txtLTCG.ReadOnly = true;
            txtLTCG.Size = new Size(121, 22);
            txtLTCG.TabIndex = 412;
            txtLTCG.Text = "0";
            txtLTCG.TextAlign = HorizontalAlignment.Right;
            // 
            // txtLTCG20Per
            // 
            txtLTCG20Per.BackColor = Color.White;
            txtLTCG20Per.CharacterCasing = CharacterCasing.Upper;
            txtLTCG20Per.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtLTCG20Per.Location = new Point(653, 399);
            txtLTCG20Per.MaxLength = 12;
            txtLTCG20Per.Name = "txtLTCG20Per";
            txtLTCG20Per.Size = new Size(121, 22);
            txtLTCG20Per.TabIndex = 180;
            txtLTCG20Per.Text = "0";
            txtLTCG20Per.TextAlign = HorizontalAlignment.Right;
            // 
            // txtLTCG10Per
            // 
            txtLTCG10Per.BackColor = Color.White;
            txtLTCG10Per.CharacterCasing = CharacterCasing.Upper;
            txtLTCG10Per.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtLTCG10Per.Location = new Point(653, 374);
            txtLTCG10Per.MaxLength = 12;
            txtLTCG10Per.Name = "txtLTCG10Per";
            txtLTCG10Per.Size = new Size(121, 22);
            txtLTCG10Per.TabIndex = 179;
            txtLTCG10Per.Text = "0";
            txtLTCG10Per.TextAlign = HorizontalAlignment.Right;
            // 
            // txtTotalSTCG
            // 
            txtTotalSTCG.BackColor = Color.White;
            txtTotalSTCG.CharacterCasing = CharacterCasing.Upper;
            txtTotalSTCG.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtTotalSTCG.Location = new Point(653, 350);
            txtTotalSTCG.MaxLength = 12;
            txtTotalSTCG.Name = "txtTotalSTCG";
            txtTotalSTCG.ReadOnly = true;
            txtTotalSTCG.Size = new Size(121, 22);
            txtTotalSTCG.TabIndex = 178;
            txtTotalSTCG.Text = "0";
            txtTotalSTCG.TextAlign = HorizontalAlignment.Right;
            // 
            // txtSTCG30Per
            // 
            txtSTCG30Per.BackColor = Color.White;
            txtSTCG30Per.CharacterCasing = CharacterCasing.Upper;
            txtSTCG30Per.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtSTCG30Per.Location = new Point(653, 324);
            txtSTCG30Per.MaxLength = 12;
            txtSTCG30Per.Name = "txtSTCG30Per";
            txtSTCG30Per.Size = new Size(121, 22);
            txtSTCG30Per.TabIndex = 173;
            txtSTCG30Per.Text = "0";
            txtSTCG30Per.TextAlign = HorizontalAlignment.Right;
            // 
            // txtSTCG15Per
            // 
            txtSTCG15Per.BackColor = Color.White;
            txtSTCG15Per.CharacterCasing = CharacterCasing.Upper;
            txtSTCG15Per.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtSTCG15Per.Location = new Point(653, 300);
            txtSTCG15Per.MaxLength = 12;
            txtSTCG15Per.Name = "txtSTCG15Per";
            txtSTCG15Per.Size = new Size(121, 22);
            txtSTCG15Per.TabIndex = 170;
            txtSTCG15Per.Text = "0";
            txtSTCG15Per.TextAlign = HorizontalAlignment.Right;
            // 
            // txtHPIncome
            // 
            txtHPIncome.BackColor = Color.White;
            txtHPIncome.CharacterCasing = CharacterCasing.Upper;
            txtHPIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtHPIncome.Location = new Point(390, 304);
            txtHPIncome.MaxLength = 12;
            txtHPIncome.Name = "txtHPIncome";
            txtHPIncome.Size = new Size(384, 22);
            txtHPIncome.TabIndex = 11;
            txtHPIncome.Text = "0";
            txtHPIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtSalIncome
            // 
            txtSalIncome.BackColor = Color.White;
            txtSalIncome.CharacterCasing = CharacterCasing.Upper;
            txtSalIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtSalIncome.Location = new Point(390, 328);
            txtSalIncome.MaxLength = 12;
            txtSalIncome.Name = "txtSalIncome";
            txtSalIncome.Size = new Size(384, 22);
            txtSalIncome.TabIndex = 18;
            txtSalIncome.Text = "0";
            txtSalIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtBalanceTotalIncome
            // 
            txtBalanceTotalIncome.BackColor = Color.Silver;
            txtBalanceTotalIncome.CharacterCasing = CharacterCasing.Upper;
            txtBalanceTotalIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtBalanceTotalIncome.Location = new Point(390, 352);
            txtBalanceTotalIncome.MaxLength = 12;
            txtBalanceTotalIncome.Name = "txtBalanceTotalIncome";
            txtBalanceTotalIncome.ReadOnly = true;
            txtBalanceTotalIncome.Size = new Size(384, 22);
            txtBalanceTotalIncome.TabIndex = 22;
            txtBalanceTotalIncome.Text = "0";
            txtBalanceTotalIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtDeductionChapVIA
            // 
            txtDeductionChapVIA.BackColor = Color.White;
            txtDeductionChapVIA.CharacterCasing = CharacterCasing.Upper;
            txtDeductionChapVIA.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtDeductionChapVIA.Location = new Point(390, 424);
            txtDeductionChapVIA.MaxLength = 12;
            txtDeductionChapVIA.Name = "txtDeductionChapVIA";
            txtDeductionChapVIA.Size = new Size(384, 22);
            txtDeductionChapVIA.TabIndex = 33;
            txtDeductionChapVIA.Text = "0";
            txtDeductionChapVIA.TextAlign = HorizontalAlignment.Right;
            // 
            // txtSplIncome
            // 
            txtSplIncome.BackColor = Color.White;
            txtSplIncome.CharacterCasing = CharacterCasing.Upper;
            txtSplIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtSplIncome.Location = new Point(390, 376);
            txtSplIncome.MaxLength = 12;
            txtSplIncome.Name = "txtSplIncome";
            txtSplIncome.Size = new Size(384, 22);
            txtSplIncome.TabIndex = 26;
            txtSplIncome.Text = "0";
            txtSplIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtGrossTotalIncome
            // 
            txtGrossTotalIncome.BackColor = Color.Silver;
            txtGrossTotalIncome.CharacterCasing = CharacterCasing.Upper;
            txtGrossTotalIncome.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtGrossTotalIncome.Location = new Point(390, 400);
            txtGrossTotalIncome.MaxLength = 12;
            txtGrossTotalIncome.Name = "txtGrossTotalIncome";
            txtGrossTotalIncome.ReadOnly = true;
            txtGrossTotalIncome.Size = new Size(384, 22);
            txtGrossTotalIncome.TabIndex = 30;
            txtGrossTotalIncome.Text = "0";
            txtGrossTotalIncome.TextAlign = HorizontalAlignment.Right;
            // 
            // txtBfLossesSetOff
            // 
            txtBfLossesSetOff.BackColor = Color.White;
            txtBfLossesSetOff.CharacterCasing = CharacterCasing.Upper;
            txtBfLossesSetOff.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtBfLossesSetOff.Location = new Point(390, 496);
            txtBfLossesSetOff.MaxLength = 12;
            txtBfLossesSetOff.Name = "txtBfLossesSetOff";
            txtBfLossesSetOff.Size = new Size(384, 22);
            txtBfLossesSetOff.TabIndex = 40;
            txtBfLossesSetOff.Text = "0";
            txtBfLossesSetOff.TextAlign = HorizontalAlignment.Right;
            // 
            // txtBalanceAftSetOff
            // 
            txtBalanceAftSetOff.BackColor = Color.Silver;
            txtBalanceAftSetOff.CharacterCasing = CharacterCasing.Upper;
            txtBalanceAftSetOff.Font = new Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            txtBalanceAftSetOff.Location = new Point(390, 472);
            txtBalanceAftSetOff.MaxLength = 12;
            txtBalanceAftSetOff.Name = "txtBalanceAftSetOff";
            txtBalanceAftSetOff.ReadOnly = true;
            txtBalanceAftSetOff.Size = new Size(384, 22);
            txtBalanceAftSetOff.TabIndex = 36;
            txtBalanceAftSetOff.Text = "0";
            txtBalanceAftSetOff.TextAlign = HorizontalAlignment.Right;
            // 
            // frmITR2_24
            // 
            AcceptButton = btnNext;
            AutoScaleDimensions = new SizeF(9.0f, 18.0f);
            AutoScaleMode = AutoScaleMode.Font;
            BackgroundImageLayout = ImageLayout.None;
            ClientSize = new Size(1446, 870);
            Controls.Add(txtBalanceAftSetOff);
            Controls.Add(txtBfLossesSetOff);
            Controls.Add(txtGrossTotalIncome);
            Controls.Add(txtSplIncome);
            Controls.Add(txtDeductionChapVIA);
            Controls.Add(txtBalanceTotalIncome);
            Controls.Add(txtSalIncome);
            Controls.Add(txtHPIncome);
            Controls.Add(txtSTCG15Per);
            Controls.Add(txtSTCG30Per);
            Controls.Add(txtTotalSTCG);
            Controls.Add(txtLTCG10Per);
            Controls.Add(txtLTCG20Per);
            Controls.Add(txtLTCG);
            Controls.Add(txtCGIncome);
            Controls.Add(Label61);
            Controls.Add(Label60);
            Controls.Add(Label59);
            Controls.Add(Label58);
            Controls.Add(Label57);
            Controls.Add(Label56);
            Controls.Add(Label55);
            Controls.Add(Label54);
            Controls.Add(Label52);
            Controls.Add(Label51);
            Controls.Add(Label50);
            Controls.Add(Label49);
            Controls.Add(Label48);
            Controls.Add(Label47);
            Controls.Add(Label46);
            Controls.Add(Label45);
            Controls.Add(Label44);
            Controls.Add(Label43);
            Controls.Add(Label42);
            Controls.Add(Label41);
            Controls.Add(Label40);
            Controls.Add(Label39);
            Controls.Add(Label38);
            Controls.Add(Label37);
            Controls.Add(Label36);
            Controls.Add(Label35);
            Controls.Add(TabControl1);
            Controls.Add(Panel3);
            Font = new Font("Tahoma", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Icon = (Icon)(resources.GetObject("$this.Icon"));
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "frmITR2_24";
            Text = "GalreRen ITeR 2024 - IT Return Preparation Software For AY 2024-25";
            BackgroundImage = My.Resources.Resources.GalreRen11__1116_11;
            TabControl1.ResumeLayout(false);
            TabPage2.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
            InitializeComponentView();
        }

        internal virtual Panel Panel3
        {
            get { return _Panel3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Panel3 = value; }
        }

        internal virtual TabControl TabControl1
        {
            get { return _TabControl1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem -= TabControl1_DrawItem;
                    _TabControl1.Click -= TabControl1_Click;
                }
                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem += TabControl1_DrawItem;
                    _TabControl1.Click += TabControl1_Click;
                }
            }
        }

        internal virtual TabPage TabPage2
        {
            get { return _TabPage2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage2 = value; }
        }

        internal virtual Button btnPrev
        {
            get { return _btnPrev; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= btnPrev_Click;
                }
                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += btnPrev_Click;
                }
            }
        }

        internal virtual Button btnNext
        {
            get { return _btnNext; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnNext != null)
                {
                    _btnNext.Click -= btnNext_Click;
                }
                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += btnNext_Click;
                }
            }
        }

        internal virtual Panel Panel1
        {
            get { return _Panel1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Panel1 = value; }
        }

        internal virtual TabPage TabPage3
        {
            get { return _TabPage3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage3 = value; }
        }

        internal virtual TabPage TabPage4
        {
            get { return _TabPage4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage4 = value; }
        }

        internal virtual TabPage TabPage5
        {
            get { return _TabPage5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage5 = value; }
        }

        internal virtual TabPage TabPage6
        {
            get { return _TabPage6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage6 = value; }
        }

        internal virtual TabPage TabPage7
        {
            get { return _TabPage7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage7 = value; }
        }

        internal virtual TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage8 = value; }
        }

        internal virtual TabPage TabPage9
        {
            get { return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage9 = value; }
        }

        internal virtual TabPage TabPage10
        {
            get { return _TabPage10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage10 = value; }
        }

        internal virtual TabPage TabPage11
        {
            get { return _TabPage11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage11 = value; }
        }

        internal virtual TabPage TabPage12
        {
            get { return _TabPage12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage12 = value; }
        }

        internal virtual TabPage TabPage13
        {
            get { return _TabPage13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage13 = value; }
        }

        internal virtual TabPage TabPage14
        {
            get { return _TabPage14; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage14 = value; }
        }

        internal virtual ToolTip ToolTip1
        {
            get { return _ToolTip1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw -= ToolTip1_Draw;
                }
                _ToolTip1 = value;
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw += ToolTip1_Draw;
                }
            }
        }

        internal virtual Label Label50
        {
            get { return _Label50; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label50 = value; }
        }

        internal virtual Label Label49
        {
            get { return _Label49; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label49 = value; }
        }

        internal virtual Label Label48
        {
            get { return _Label48; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label48 = value; }
        }

        internal virtual Label Label47
        {
            get { return _Label47; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label47 = value; }
        }

        internal virtual Label Label46
        {
            get { return _Label46; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label46 = value; }
        }

        internal virtual Label Label45
        {
            get { return _Label45; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label45 = value; }
        }

        internal virtual Label Label44
        {
            get { return _Label44; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label44 = value; }
        }

        internal virtual Label Label43
        {
            get { return _Label43; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label43 = value; }
        }

        internal virtual Label Label42
        {
            get { return _Label42; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label42 = value; }
        }

        internal virtual Label Label41
        {
            get { return _Label41; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label41 = value; }
        }

        internal virtual Label Label40
        {
            get { return _Label40; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label40 = value; }
        }

        internal virtual Label Label39
        {
            get { return _Label39; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label39 = value; }
        }

        internal virtual Label Label38
        {
            get { return _Label38; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label38 = value; }
        }

        internal virtual Label Label37
        {
            get { return _Label37; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label37 = value; }
        }

        internal virtual Label Label36
        {
            get { return _Label36; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label36 = value; }
        }

        internal virtual Label Label35
        {
            get { return _Label35; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label35 = value; }
        }

        internal virtual Label Label60
        {
            get { return _Label60; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label60 = value; }
        }

        internal virtual Label Label59
        {
            get { return _Label59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label59 = value; }
        }

        internal virtual Label Label58
        {
            get { return _Label58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label58 = value; }
        }

        internal virtual Label Label57
        {
            get { return _Label57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label57 = value; }
        }

        internal virtual Label Label56
        {
            get { return _Label56; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label56 = value; }
        }

        internal virtual Label Label55
        {
            get { return _Label55; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label55 = value; }
        }

        internal virtual Label Label54
        {
            get { return _Label54; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label54 = value; }
        }

        internal virtual Label Label52
        {
            get { return _Label52; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label52 = value; }
        }

        internal virtual Label Label51
        {
            get { return _Label51; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label51 = value; }
        }

        internal virtual Label Label61
        {
            get { return _Label61; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label61 = value; }
        }

        internal virtual TextBox txtCGIncome
        {
            get { return _txtCGIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCGIncome != null)
                {
                    _txtCGIncome.TextChanged -= txtCGIncome_TextChanged;
                }
                _txtCGIncome = value;
                if (_txtCGIncome != null)
                {
                    _txtCGIncome.TextChanged += txtCGIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtLTCG
        {
            get { return _txtLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged -= txtTotalSTCG_TextChanged;
                }
                _txtLTCG = value;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged += txtTotalSTCG_TextChanged;
                }
            }
        }

        internal virtual TextBox txtLTCG20Per
        {
            get { return _txtLTCG20Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged -= txtLTCGwithIndex_TextChanged;
                }
                _txtLTCG20Per = value;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged += txtLTCGwithIndex_TextChanged;
                }
            }
        }

        internal virtual TextBox txtLTCG10Per
        {
            get { return _txtLTCG10Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged -= txtLTCGwithIndex_TextChanged;
                }
                _txtLTCG10Per = value;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged += txtLTCGwithIndex_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalSTCG
        {
            get { return _txtTotalSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged -= txtTotalSTCG_TextChanged;
                }
                _txtTotalSTCG = value;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged += txtTotalSTCG_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSTCG30Per
        {
            get { return _txtSTCG30Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSTCG30Per != null)
                {
                    _txtSTCG30Per.TextChanged -= txtSTCG15Per_TextChanged;
                }
                _txtSTCG30Per = value;
                if (_txtSTCG30Per != null)
                {
                    _txtSTCG30Per.TextChanged += txtSTCG15Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSTCG15Per
        {
            get { return _txtSTCG15Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged -= txtSTCG15Per_TextChanged;
                }
                _txtSTCG15Per = value;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged += txtSTCG15Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtHPIncome
        {
            get { return _txtHPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged -= txtSalIncome_TextChanged;
                }
                _txtHPIncome = value;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged += txtSalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSalIncome
        {
            get { return _txtSalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= txtSalIncome_TextChanged;
                }
                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += txtSalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtBalanceTotalIncome
        {
            get { return _txtBalanceTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged -= txtSplIncome_TextChanged;
                    _txtBalanceTotalIncome.TextChanged -= txtBalanceTotalIncome_TextChanged;
                }
                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged += txtSplIncome_TextChanged;
                    _txtBalanceTotalIncome.TextChanged += txtBalanceTotalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtDeductionChapVIA
        {
            get { return _txtDeductionChapVIA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtDeductionChapVIA = value;
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSplIncome
        {
            get { return _txtSplIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged -= txtSplIncome_TextChanged;
                    _txtSplIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtSplIncome = value;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged += txtSplIncome_TextChanged;
                    _txtSplIncome.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            get { return _txtGrossTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtBfLossesSetOff
        {
            get { return _txtBfLossesSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged -= txtBalanceAftSetOff_TextChanged;
                }
                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged += txtBalanceAftSetOff_TextChanged;
                }
            }
        }

        internal virtual TextBox txtBalanceAftSetOff
        {
            get { return _txtBalanceAftSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged -= txtBalanceAftSetOff_TextChanged;
                }
                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged += txtBalanceAftSetOff_TextChanged;
                }
            }
        }
    }
}
