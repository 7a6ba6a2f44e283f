using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR1_25 : Form
  {
    private void frmITR1_KeyDown(object sender, KeyEventArgs e)
    {
      if (e.KeyCode == Keys.F2)
        this.PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F3)
        this.PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F4)
        this.PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F5)
        this.PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F6)
        this.PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F7)
        this.picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F8)
        this.PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F10)
        this.PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F11)
        this.PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
      else if (e.KeyCode == Keys.F12)
        this.PicDSC_Click(RuntimeHelpers.GetObjectValue(sender), e);
    }

    private void TextBox2_MouseEnter(object sender, EventArgs e)
    {
      this.ToolTip1.SetToolTip(this.txtFirstName, "First Name");
    }

    private void TextBox3_MouseEnter(object sender, EventArgs e)
    {
      this.ToolTip1.SetToolTip(this.txtMiddleName, "Middle Name");
    }

    private void TextBox4_MouseEnter(object sender, EventArgs e)
    {
      this.ToolTip1.SetToolTip(this.txtLastName, "Last Name");
    }

    private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
    {
      e.DrawBackground();
      e.DrawBorder();
      e.DrawText();
    }
  }
}
