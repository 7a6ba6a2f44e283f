using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet {
			get { return _txtITRUtotInconLastValidRet; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtITRUtotInconLastValidRet = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label147 {
			get { return _Label147; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label147 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTotHead {
			get { return _txtITRUTotHead; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUTotHead_TextChanged;
				if ((_txtITRUTotHead != null)) {
					_txtITRUTotHead.TextChanged -= eventHandler;
				}
				_txtITRUTotHead = value;
				if ((_txtITRUTotHead != null)) {
					_txtITRUTotHead.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label148 {
			get { return _Label148; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label148 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label149 {
			get { return _Label149; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label149 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUCG {
			get { return _txtITRUCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUSal_TextChanged;
				if ((_txtITRUCG != null)) {
					_txtITRUCG.TextChanged -= eventHandler;
				}
				_txtITRUCG = value;
				if ((_txtITRUCG != null)) {
					_txtITRUCG.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label150 {
			get { return _Label150; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label150 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUHP {
			get { return _txtITRUHP; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUSal_TextChanged;
				if ((_txtITRUHP != null)) {
					_txtITRUHP.TextChanged -= eventHandler;
				}
				_txtITRUHP = value;
				if ((_txtITRUHP != null)) {
					_txtITRUHP.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label151 {
			get { return _Label151; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label151 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUOS {
			get { return _txtITRUOS; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUSal_TextChanged;
				if ((_txtITRUOS != null)) {
					_txtITRUOS.TextChanged -= eventHandler;
				}
				_txtITRUOS = value;
				if ((_txtITRUOS != null)) {
					_txtITRUOS.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label152 {
			get { return _Label152; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label152 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label153 {
			get { return _Label153; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label153 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label154 {
			get { return _Label154; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label154 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI {
			get { return _txtITRUTotIncPartBTI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUBP {
			get { return _txtITRUBP; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUSal_TextChanged;
				if ((_txtITRUBP != null)) {
					_txtITRUBP.TextChanged -= eventHandler;
				}
				_txtITRUBP = value;
				if ((_txtITRUBP != null)) {
					_txtITRUBP.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label61 {
			get { return _Label61; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label61 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label156 {
			get { return _Label156; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label156 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable {
			get { return _txtITRUAmtRefundable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
				if ((_txtITRUAmtRefundable != null)) {
					_txtITRUAmtRefundable.TextChanged -= eventHandler;
				}
				_txtITRUAmtRefundable = value;
				if ((_txtITRUAmtRefundable != null)) {
					_txtITRUAmtRefundable.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUSal {
			get { return _txtITRUSal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtITRUSal_TextChanged;
				if ((_txtITRUSal != null)) {
					_txtITRUSal.TextChanged -= eventHandler;
				}
				_txtITRUSal = value;
				if ((_txtITRUSal != null)) {
					_txtITRUSal.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label157 {
			get { return _Label157; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label157 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label159 {
			get { return _Label159; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label159 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label160 {
			get { return _Label160; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label160 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label161 {
			get { return _Label161; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label161 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label162 {
			get { return _Label162; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label162 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label163 {
			get { return _Label163; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label163 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label164 {
			get { return _Label164; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label164 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label165 {
			get { return _Label165; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label165 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label166 {
			get { return _Label166; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label166 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label205 {
			get { return _Label205; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label205 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label206 {
			get { return _Label206; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label206 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkPDF {
			get { return _chkPDF; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chkPDF = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label142 {
			get { return _Label142; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label142 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDate148 {
			get { return _mskDate148; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_mskDate148 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDINNo {
			get { return _txtDINNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtDINNo_TextChanged;
				if ((_txtDINNo != null)) {
					_txtDINNo.TextChanged -= eventHandler;
				}
				_txtDINNo = value;
				if ((_txtDINNo != null)) {
					_txtDINNo.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label129 {
			get { return _Label129; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label129 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label141 {
			get { return _Label141; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label141 = value;
			}
		}
		private void FillTDSTCSDetails()
		{
			int lrwTDS16AB = 0;
			int lrwTDS16A = 0;
			int lrwTCS = 0;
            int lrwTDS26QC = 0;


            DataTable lMyTable = new DataTable();

			TPITRMod1.strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid," + "TaxDeducted,AmountClaimed from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Strings.Replace(Strings.Replace(TPITRMod1.strAY, "\\", "\\\\"), "'", "''") + "'";
			lMyTable = Connect.GetTable(TPITRMod1.strsql);

			if (lMyTable.Rows.Count > 0) {
				for (int IntI = 0; IntI <= (lMyTable.Rows.Count - 1); IntI++) {
					if (lrwTDS16AB >= sprTDS16AB_Sheet1.RowCount) {
						sprTDS16AB_Sheet1.RowCount = (sprTDS16AB_Sheet1.RowCount + 1);
					}

					if (lrwTDS16A >= sprTDS16A_Sheet1.RowCount) {
						sprTDS16A_Sheet1.RowCount = (sprTDS16A_Sheet1.RowCount + 1);
					}

					if (lrwTCS >= sprTCS_Sheet1.RowCount) {
						sprTCS_Sheet1.RowCount = (sprTCS_Sheet1.RowCount + 1);
					}

                    if (lrwTDS26QC >= sprTDS26QC_Sheet1.RowCount) {
                        sprTDS26QC_Sheet1.RowCount = (sprTDS26QC_Sheet1.RowCount + 1);
                    }

					if (lMyTable.Rows[IntI]["Description"].ToString() == "from Salary") {
						sprTDS16AB_Sheet1.Cells[lrwTDS16AB, 0].Text = lMyTable.Rows[IntI]["DeductorTAN"].ToString();
						sprTDS16AB_Sheet1.Cells[lrwTDS16AB, 1].Text = lMyTable.Rows[IntI]["DeductorName"].ToString();
						sprTDS16AB_Sheet1.Cells[lrwTDS16AB, 2].Text = lMyTable.Rows[IntI]["AmountPaid"].ToString();
						sprTDS16AB_Sheet1.Cells[lrwTDS16AB, 3].Text = lMyTable.Rows[IntI]["TaxDeducted"].ToString();
						lrwTDS16AB++;
					} else {
						if (lMyTable.Rows[IntI]["TDSTCS"].ToString() == "TCS") {
							sprTCS_Sheet1.Cells[lrwTCS, 0].Text = lMyTable.Rows[IntI]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[lrwTCS, 1].Text = lMyTable.Rows[IntI]["DeductorName"].ToString();
							sprTCS_Sheet1.Cells[lrwTCS, 2].Text = Conversions.ToString(Conversion.Val(lMyTable.Rows[IntI]["AmountPaid"].ToString()));
							sprTCS_Sheet1.Cells[lrwTCS, 3].Text = lMyTable.Rows[IntI]["DeductedYear"].ToString();
							sprTCS_Sheet1.Cells[lrwTCS, 4].Value = Conversion.Val(lMyTable.Rows[IntI]["TaxDeducted"].ToString());
							sprTCS_Sheet1.Cells[lrwTCS, 5].Value = Conversion.Val(lMyTable.Rows[IntI]["AmountClaimed"].ToString());
							lrwTCS++;
                        }
                        else if (TPITRMod1.CheckPAN(Conversions.ToString(lMyTable.Rows[IntI]["DeductorTAN"]))) {
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 0].Text = lMyTable.Rows[IntI]["DeductorTAN"].ToString();
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 1].Text = lMyTable.Rows[IntI]["DeductorName"].ToString();
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 2].Text = Conversions.ToString(Conversion.Val(lMyTable.Rows[IntI]["AmountPaid"].ToString()));
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 3].Text = lMyTable.Rows[IntI]["DeductedYear"].ToString();
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 4].Text = lMyTable.Rows[IntI]["TaxDeducted"].ToString();
                            sprTDS16A_Sheet1.Cells[lrwTDS16A, 5].Text = lMyTable.Rows[IntI]["AmountClaimed"].ToString();
                            lrwTDS16A++;
                        }
                        else {
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 0].Text = lMyTable.Rows[IntI]["DeductorTAN"].ToString();
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 2].Text = lMyTable.Rows[IntI]["DeductorName"].ToString();
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 3].Text = Conversions.ToString(Conversion.Val(lMyTable.Rows[IntI]["AmountPaid"].ToString()));
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 4].Text = lMyTable.Rows[IntI]["DeductedYear"].ToString();
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 5].Value = Conversion.Val(lMyTable.Rows[IntI]["TaxDeducted"].ToString());
                            sprTDS26QC_Sheet1.Cells[lrwTDS26QC, 6].Value = Conversion.Val(lMyTable.Rows[IntI]["AmountClaimed"].ToString());
                            lrwTDS26QC++;
                        }
					}
				}
			}

			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTDS16AB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));

            sprTDS26QC_Change(null, null);
        }
	}
}
