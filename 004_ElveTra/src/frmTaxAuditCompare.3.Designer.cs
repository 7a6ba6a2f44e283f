using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmTaxAuditCompare : Form
{
	private void Label1_Click(object sender, EventArgs e)
	{
		Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT__e-Filing_ITR%206_Validation%20Rules_AY%202024-25_V1.0.pdf#");
	}
}
