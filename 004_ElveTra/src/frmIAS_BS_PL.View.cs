// The view of frmIAS_BS_PL in its plainest working form: no designer code for these controls came with the
// form, so every declared control is created here, named and placed under a tab page in a plain grid
// (controls declared after a run of tab pages are shared out among them in declaration order); the
// handlers come with the controls' properties. Grid sheets get the columns and rows the code indexes;
// combo boxes get the items that the same-named combo boxes of the suite's other ITR programs list.
namespace ElveTra
{
    public partial class frmIAS_BS_PL
    {
        /// <summary>
        /// Builds every control in code and nests it under its panel or tab page. TabControl1 is
        /// added before the three top-docked panels, so WinForms docks those panels first and the
        /// tab control fills only the space left below them.
        /// </summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Panel1 = new global::System.Windows.Forms.Panel();
            btnSaveBS = new global::System.Windows.Forms.Button();
            btnDeleteBS = new global::System.Windows.Forms.Button();
            pnlBS = new global::System.Windows.Forms.Panel();
            pnlPL = new global::System.Windows.Forms.Panel();
            btnSavePL = new global::System.Windows.Forms.Button();
            btnDeletePL = new global::System.Windows.Forms.Button();
            sprPLComp = new global::FarPoint.Win.Spread.FpSpread();
            sprPLComp_Sheet1 = new global::FarPoint.Win.Spread.SheetView();
            TabControl1 = new global::System.Windows.Forms.TabControl();
            TabPage1 = new global::System.Windows.Forms.TabPage();
            TabPage2 = new global::System.Windows.Forms.TabPage();
            grbBSDetail = new global::System.Windows.Forms.GroupBox();
            btnSave = new global::System.Windows.Forms.Button();
            txtBSTotal = new global::System.Windows.Forms.TextBox();
            btnClose = new global::System.Windows.Forms.Button();
            sprBSDetails = new global::FarPoint.Win.Spread.FpSpread();
            sprBSDetails_Sheet1 = new global::FarPoint.Win.Spread.SheetView();
            lblHD = new global::System.Windows.Forms.Label();
            sprBSAsset = new global::FarPoint.Win.Spread.FpSpread();
            sprBSAsset_Sheet1 = new global::FarPoint.Win.Spread.SheetView();
            sprBSLiability = new global::FarPoint.Win.Spread.FpSpread();
            sprBSLiability_Sheet1 = new global::FarPoint.Win.Spread.SheetView();
            Label1 = new global::System.Windows.Forms.Label();
            txtTotalAssets = new global::System.Windows.Forms.TextBox();
            sprActiveSheet = new global::FarPoint.Win.Spread.SheetView();
            SuspendLayout();
            Panel1.Name = "Panel1";
            Panel1.Dock = global::System.Windows.Forms.DockStyle.Top;
            Panel1.Height = 44;
            btnSaveBS.Name = "btnSaveBS";
            btnSaveBS.Text = "SaveBS";
            btnSaveBS.Location = new global::System.Drawing.Point(10, 4);
            btnSaveBS.Size = new global::System.Drawing.Size(110, 26);
            btnDeleteBS.Name = "btnDeleteBS";
            btnDeleteBS.Text = "DeleteBS";
            btnDeleteBS.Location = new global::System.Drawing.Point(126, 4);
            btnDeleteBS.Size = new global::System.Drawing.Size(110, 26);
            pnlBS.Name = "pnlBS";
            pnlBS.Dock = global::System.Windows.Forms.DockStyle.Top;
            pnlPL.Name = "pnlPL";
            pnlPL.Dock = global::System.Windows.Forms.DockStyle.Top;
            btnSavePL.Name = "btnSavePL";
            btnSavePL.Text = "SavePL";
            btnSavePL.Location = new global::System.Drawing.Point(242, 4);
            btnSavePL.Size = new global::System.Drawing.Size(110, 26);
            btnDeletePL.Name = "btnDeletePL";
            btnDeletePL.Text = "DeletePL";
            btnDeletePL.Location = new global::System.Drawing.Point(358, 4);
            btnDeletePL.Size = new global::System.Drawing.Size(110, 26);
            sprPLComp.Name = "sprPLComp";
            sprPLComp.Location = new global::System.Drawing.Point(474, 4);
            sprPLComp.Size = new global::System.Drawing.Size(1000, 200);
            TabControl1.Name = "TabControl1";
            TabPage1.Name = "TabPage1";
            TabPage1.Text = "TabPage1";
            TabPage1.AutoScroll = true;
            TabPage2.Name = "TabPage2";
            TabPage2.Text = "TabPage2";
            TabPage2.AutoScroll = true;
            grbBSDetail.Name = "grbBSDetail";
            grbBSDetail.Text = "grbBSDetail";
            grbBSDetail.Location = new global::System.Drawing.Point(10, 10);
            grbBSDetail.Size = new global::System.Drawing.Size(200, 100);
            btnSave.Name = "btnSave";
            btnSave.Text = "Save";
            btnSave.Location = new global::System.Drawing.Point(220, 10);
            btnSave.Size = new global::System.Drawing.Size(110, 26);
            txtBSTotal.Name = "txtBSTotal";
            txtBSTotal.Location = new global::System.Drawing.Point(340, 10);
            txtBSTotal.Size = new global::System.Drawing.Size(120, 22);
            btnClose.Name = "btnClose";
            btnClose.Text = "Close";
            btnClose.Location = new global::System.Drawing.Point(470, 10);
            btnClose.Size = new global::System.Drawing.Size(110, 26);
            sprBSDetails.Name = "sprBSDetails";
            sprBSDetails.Location = new global::System.Drawing.Point(10, 116);
            sprBSDetails.Size = new global::System.Drawing.Size(1000, 200);
            lblHD.Name = "lblHD";
            lblHD.Text = "lblHD";
            lblHD.Location = new global::System.Drawing.Point(10, 10);
            lblHD.Size = new global::System.Drawing.Size(150, 20);
            sprBSAsset.Name = "sprBSAsset";
            sprBSAsset.Location = new global::System.Drawing.Point(10, 36);
            sprBSAsset.Size = new global::System.Drawing.Size(1000, 200);
            sprBSAsset_Sheet1.ColumnCount = 7;
            sprBSAsset_Sheet1.RowCount = 117;
            sprBSLiability.Name = "sprBSLiability";
            sprBSLiability.Location = new global::System.Drawing.Point(10, 244);
            sprBSLiability.Size = new global::System.Drawing.Size(1000, 200);
            sprBSLiability_Sheet1.ColumnCount = 7;
            sprBSLiability_Sheet1.RowCount = 89;
            Label1.Name = "Label1";
            Label1.Text = "Label1";
            Label1.Location = new global::System.Drawing.Point(10, 452);
            Label1.Size = new global::System.Drawing.Size(150, 20);
            txtTotalAssets.Name = "txtTotalAssets";
            txtTotalAssets.Location = new global::System.Drawing.Point(170, 452);
            txtTotalAssets.Size = new global::System.Drawing.Size(120, 22);
            Panel1.Controls.Add(btnSaveBS);
            Panel1.Controls.Add(btnDeleteBS);
            Panel1.Controls.Add(btnSavePL);
            Panel1.Controls.Add(btnDeletePL);
            Panel1.Controls.Add(sprPLComp);
            sprPLComp.Sheets.AddRange(new global::FarPoint.Win.Spread.SheetView[] { sprPLComp_Sheet1 });
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabPage1.Controls.Add(grbBSDetail);
            TabPage1.Controls.Add(btnSave);
            TabPage1.Controls.Add(txtBSTotal);
            TabPage1.Controls.Add(btnClose);
            TabPage1.Controls.Add(sprBSDetails);
            sprBSDetails.Sheets.AddRange(new global::FarPoint.Win.Spread.SheetView[] { sprBSDetails_Sheet1 });
            TabPage2.Controls.Add(lblHD);
            TabPage2.Controls.Add(sprBSAsset);
            sprBSAsset.Sheets.AddRange(new global::FarPoint.Win.Spread.SheetView[] { sprBSAsset_Sheet1 });
            TabPage2.Controls.Add(sprBSLiability);
            sprBSLiability.Sheets.AddRange(new global::FarPoint.Win.Spread.SheetView[] { sprBSLiability_Sheet1 });
            TabPage2.Controls.Add(Label1);
            TabPage2.Controls.Add(txtTotalAssets);
            TabControl1.Dock = global::System.Windows.Forms.DockStyle.Fill;
            TabControl1.Name = "TabControl1";
            Controls.Add(TabControl1);
            Controls.Add(Panel1);
            Controls.Add(pnlBS);
            Controls.Add(pnlPL);
            ClientSize = new global::System.Drawing.Size(1200, 760);
            Name = "frmIAS_BS_PL";
            Text = "frmIAS_BS_PL";
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
