using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR4_24 : System.Windows.Forms.Form
    {

    private void FillDonations()
    {
        short iRow;
        short iRow1;
        short iRow2;
        short iRow3;

        iRow = 0;
        iRow1 = 0;
        iRow2 = 0;
        iRow3 = 0;
        TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
        var strSec = default(string);
        System.Data.DataTable rstDonation = Connect.GetTable(TPITRMod1.strsql);

        for (short i = 0; i <= checked(rstDonation.Rows.Count - 1); i = checked((short)(i + 1)))
        {
            strSec = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["strDonation"]), "", rstDonation.Rows[i]["strDonation"]));
            switch (strSec)
            {
                case @"National Defence Fund":
                case @"Maharashtra Chief Minister's Relief Fund":
                case @"Prime Minister's National Relief Fund":
                case @"Prime Minister's Armenia Earthquake Relief Fund":
                case @"National Foundation for Communal Harmony":
                case @"Approved University or Educational Institution of National Eminence":
                case @"Africa (Public Contribution-India) Fund":
                case @"Donations having no monitory ceiling":
                case @"Chief Minister Relief Fund":
                case @"Clean Ganga Fund":
                case @"":
                case @"National Children's Fund":
                case @"Zila Saksharta Samiti":
                case @"National Blood Transfusion Council and State Council for Blood Transfusion":
                case @"State Govt for the Medical Relief to the poor":
                case @"Central Welfare Fund of the Air Force":
                case @"Central Welfare Fund of the Indian Naval Benevolent":
                case @"Central Welfare Fund of the Army":
                case @"Andhra Pradesh Chief Minister Cyclone Relief Fund":
                case @"National Illness Assistance Fund":
                case @"Lieutenant Govt Relief Fund":
                case @"National Sport Fund":
                case @"National Cultural Fund":
                case @"Technology Development and Application Fund":
                case @"Swachh Bharat Kosh":
                case @"National fund for control of Drug Abuse":
                case @"PM Cares Fund":
                case @"Donations deductible 100% of without Qualifying amount":
                    {
                        if (iRow >= spr80GA_Sheet1.RowCount)
                            spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
                        spr80GA_Sheet1.Cells[iRow, 0].Text = rstDonation.Rows[i]["DonationFor"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 1].Text = rstDonation.Rows[i]["Address1"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 2].Text = rstDonation.Rows[i]["City"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 3].Text = rstDonation.Rows[i]["State"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 4].Text = rstDonation.Rows[i]["PinCode"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 5].Text = rstDonation.Rows[i]["PAN"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 6].Text = rstDonation.Rows[i]["ArnNbr"].ToString();
                        spr80GA_Sheet1.Cells[iRow, 7].Value = Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GA_Sheet1.Cells[iRow, 8].Value = Conversion.Val(rstDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GA_Sheet1.Cells[iRow, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[iRow, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[iRow, 8].Value);
                        spr80GA_Sheet1.Cells[iRow, 10].Value = Conversion.Val(rstDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                        iRow = checked((short)(iRow + 1));
                        break;
                    }
                case @"Prime Minister's Drought Relief Fund":
                case @"Jawaharlal Nehru Memorial Fund":
                case @"Indira Gandhi Memorial Trust":
                case @"Rajiv Gandhi Foundation":
                case @"Donations deductible 50% of without Qualifying amount":
                    {
                        if (iRow1 >= spr80GB_Sheet1.RowCount)
                            spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
                        spr80GB_Sheet1.Cells[iRow1, 0].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["DonationFor"]), "", rstDonation.Rows[i]["DonationFor"]));
                        spr80GB_Sheet1.Cells[iRow1, 1].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["Address1"]), "", rstDonation.Rows[i]["Address1"]));
                        spr80GB_Sheet1.Cells[iRow1, 2].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["City"]), "", rstDonation.Rows[i]["City"]));
                        spr80GB_Sheet1.Cells[iRow1, 3].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["State"]), "", rstDonation.Rows[i]["State"]));
                        spr80GB_Sheet1.Cells[iRow1, 4].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["PinCode"]), "", rstDonation.Rows[i]["PinCode"]));
                        spr80GB_Sheet1.Cells[iRow1, 5].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["PAN"]), "", rstDonation.Rows[i]["PAN"]));
                        spr80GB_Sheet1.Cells[iRow1, 6].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["ArnNbr"]), "", rstDonation.Rows[i]["ArnNbr"]));
                        spr80GB_Sheet1.Cells[iRow1, 7].Value = Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[iRow1, 8].Value = Conversion.Val(rstDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[iRow1, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[iRow1, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[iRow1, 8].Value);
                        spr80GB_Sheet1.Cells[iRow1, 10].Value = Conversion.Val(rstDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                        iRow1 = checked((short)(iRow1 + 1));
                        break;
                    }
                case @"Donations deductible 100% of Qualifying amount":
                    {
                        if (iRow2 >= spr80GC_Sheet1.RowCount)
                            spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
                        spr80GC_Sheet1.Cells[iRow2, 0].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["DonationFor"]), "", rstDonation.Rows[i]["DonationFor"]));
                        spr80GC_Sheet1.Cells[iRow2, 1].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["Address1"]), "", rstDonation.Rows[i]["Address1"]));
                        spr80GC_Sheet1.Cells[iRow2, 2].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["City"]), "", rstDonation.Rows[i]["City"]));
                        spr80GC_Sheet1.Cells[iRow2, 3].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["State"]), "", rstDonation.Rows[i]["State"]));
                        spr80GC_Sheet1.Cells[iRow2, 4].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["PinCode"]), "", rstDonation.Rows[i]["PinCode"]));
                        spr80GC_Sheet1.Cells[iRow2, 5].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["PAN"]), "", rstDonation.Rows[i]["PAN"]));
                        spr80GC_Sheet1.Cells[iRow2, 6].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rstDonation.Rows[i]["ArnNbr"]), "", rstDonation.Rows[i]["ArnNbr"]));
                        spr80GC_Sheet1.Cells[iRow2, 7].Value = Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[iRow2, 8].Value = Conversion.Val(rstDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[iRow2, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[iRow2, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[iRow2, 8].Value);
                        spr80GC_Sheet1.Cells[iRow2, 10].Value = Conversion.Val(rstDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                        iRow2 = checked((short)(iRow2 + 1));
                        break;
                    }
                case @"Donations deductible 50% of Qualifying amount":
                    {
                        if (iRow3 >= spr80GD_Sheet1.RowCount)
                            spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
                        spr80GD_Sheet1.Cells[iRow3, 0].Text = rstDonation.Rows[i]["DonationFor"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 1].Text = rstDonation.Rows[i]["Address1"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 2].Text = rstDonation.Rows[i]["City"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 3].Text = rstDonation.Rows[i]["State"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 4].Text = rstDonation.Rows[i]["PinCode"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 5].Text = rstDonation.Rows[i]["PAN"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 6].Text = rstDonation.Rows[i]["ArnNbr"].ToString();
                        spr80GD_Sheet1.Cells[iRow3, 7].Value = Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[iRow3, 8].Value = Conversion.Val(rstDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rstDonation.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[iRow3, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[iRow3, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[iRow3, 8].Value);
                        spr80GD_Sheet1.Cells[iRow3, 10].Value = Conversion.Val(rstDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                        iRow3 = checked((short)(iRow3 + 1));
                        break;
                    }
            }
        }
        spr80GB_Change(null, null);
        spr80GA_Change(null, null);
        spr80GC_Change(null, null);
        spr80GD_Change(null, null);
    }
    public void FillDeduction80GGC_80DD_80U()
    {
        System.Data.DataTable rstCont80ggc = new System.Data.DataTable();
        System.Data.DataTable rstC = new System.Data.DataTable();
        System.Data.DataTable rst80U = new System.Data.DataTable();
        TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
        rstCont80ggc = new System.Data.DataTable();
        rstCont80ggc = Connect.GetTable(TPITRMod1.strsql);
        for (int i = 0, loopTo = checked(rstCont80ggc.Rows.Count - 1); i <= loopTo; i = checked(i + 1))
        {
            if (i >= checked(spr80GGC_Sheet1.RowCount - 1)) { spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1); }
            spr80GGC_Sheet1.Cells[i, 0].Text = rstCont80ggc.Rows[i]["ContributionDate"].ToString();
            spr80GGC_Sheet1.Cells[i, 1].Text = rstCont80ggc.Rows[i]["CashContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 2].Text = rstCont80ggc.Rows[i]["OthContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 3].Text = rstCont80ggc.Rows[i]["Totalcontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 4].Text = rstCont80ggc.Rows[i]["Eligiblecontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 5].Text = rstCont80ggc.Rows[i]["TransactionRefr"].ToString();
            spr80GGC_Sheet1.Cells[i, 6].Text = rstCont80ggc.Rows[i]["IFSCCode"].ToString();
        }
        spr80GGC_Change(null, null);
        TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
        rstC = new System.Data.DataTable();
        rstC = Connect.GetTable(TPITRMod1.strsql);
        for (int i = 0, loopTo1 = checked(rstC.Rows.Count - 1); i <= loopTo1; i = checked(i + 1))
        {
            if (i >= checked(spr80DD_Sheet1.RowCount - 1)) { spr80DD_Sheet1.RowCount = checked(spr80DD_Sheet1.RowCount + 1); }
            spr80DD_Sheet1.Cells[i, 0].Text = rstC.Rows[i]["DisableNature"].ToString();
            spr80DD_Sheet1.Cells[i, 1].Text = rstC.Rows[i]["DeductionAmount"].ToString();
            spr80DD_Sheet1.Cells[i, 2].Text = rstC.Rows[i]["DependType"].ToString();
            spr80DD_Sheet1.Cells[i, 3].Text = rstC.Rows[i]["DependPAN"].ToString();
            spr80DD_Sheet1.Cells[i, 4].Text = rstC.Rows[i]["DependAadhaar"].ToString();
            spr80DD_Sheet1.Cells[i, 5].Text = rstC.Rows[i]["FrmFilingDate"].ToString();
            spr80DD_Sheet1.Cells[i, 6].Text = rstC.Rows[i]["frmAckNo"].ToString();
            spr80DD_Sheet1.Cells[i, 7].Text = rstC.Rows[i]["UDIDNo"].ToString();
        }
        TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
        rst80U = new System.Data.DataTable();
        rst80U = Connect.GetTable(TPITRMod1.strsql);
        string FormFilingDate = "";
        for (int i = 0, loopTo2 = checked(rst80U.Rows.Count - 1); i <= loopTo2; i = checked(i + 1))
        {
            if (i >= checked(spr80U_Sheet1.RowCount - 1)) { spr80U_Sheet1.RowCount = checked(spr80U_Sheet1.RowCount + 1); }
            spr80U_Sheet1.Cells[i, 0].Text = rst80U.Rows[i]["DisableNature"].ToString();
            spr80U_Sheet1.Cells[i, 1].Text = rst80U.Rows[i]["DeductionAmount"].ToString();
            if (Information.IsDate(rst80U.Rows[i]["FrmFilingDate"].ToString())) FormFilingDate = rst80U.Rows[i]["FrmFilingDate"].ToString();
            spr80U_Sheet1.Cells[i, 2].Text = FormFilingDate;
            spr80U_Sheet1.Cells[i, 3].Text = rst80U.Rows[i]["frmAckNo"].ToString();
            spr80U_Sheet1.Cells[i, 4].Text = rst80U.Rows[i]["UDIDNo"].ToString();
        }
    }
    private void TabControl1_DrawItem1(object sender, DrawItemEventArgs e)
    {
        Graphics g;
        string s;
        int x, y;
        SizeF size;

        TabControl tabs = (TabControl)sender;
        g = e.Graphics;
        s = tabs.TabPages[e.Index].Text;
        size = g.MeasureString(s, tabs.Font);
        x = checked(e.Bounds.Left + 6);
        y = checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - size.Height) / 2f)));

        var zSF = new StringFormat();
        if (tabs.SelectedIndex == e.Index)
        {
            zSF.Alignment = StringAlignment.Near;
            zSF.LineAlignment = StringAlignment.Center;
            Font zF = new Font(TabControl1.Font, FontStyle.Bold);
            e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, zF, Brushes.Navy, e.Bounds, new StringFormat(zSF));
        }
        else
            g.DrawString(s, Font, Brushes.Black, x, y);
    }
    private void btnNext_Click(System.Object eventSender, System.EventArgs eventArgs)
    {
        if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
        {
            TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
        }
    }
}
}
