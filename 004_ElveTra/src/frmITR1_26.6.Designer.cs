namespace ElveTra
{
	public partial class frmITR1_26 : global::System.Windows.Forms.Form
	{
		internal virtual global::System.Windows.Forms.TextBox txtGrossTotalIncomeinLTCG112a { get { return this._txtGrossTotalIncomeinLTCG112a; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtGrossTotalIncomeinLTCG112a_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtGrossTotalIncomeinLTCG112a;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtGrossTotalIncomeinLTCG112a = value;
                textBox = this._txtGrossTotalIncomeinLTCG112a;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.Label Label132 { get { return this._Label132; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label132 = value;
            }
        }

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOS { get { return this._sprOS; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                global::System.EventHandler enterHandler = new global::System.EventHandler(this.sprOS_Enter);
                global::System.EventHandler leaveHandler = new global::System.EventHandler(this.sprOS_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprOS_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprOS_Change);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprOS_Advance);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprOS_ComboCloseUp);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprOS;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).Enter -= enterHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).Leave -= leaveHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown -= mouseDownHandler;
                    fpSpread.Change -= changeHandler;
                    fpSpread.Advance -= advanceHandler;
                    fpSpread.ComboCloseUp -= comboCloseUpHandler;
                }
                this._sprOS = value;
                fpSpread = this._sprOS;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).Enter += enterHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).Leave += leaveHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown += mouseDownHandler;
                    fpSpread.Change += changeHandler;
                    fpSpread.Advance += advanceHandler;
                    fpSpread.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprOS_Sheet1 { get { return this._sprOS_Sheet1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._sprOS_Sheet1 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtDed57iia { get { return this._txtDed57iia; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtDed57iia_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtDed57iia;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtDed57iia = value;
                textBox = this._txtDed57iia;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.Label Label97 { get { return this._Label97; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label97 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtGrossTotalIncome { get { return this._txtGrossTotalIncome; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtLTCG112A_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtGrossTotalIncome = value;
                textBox = this._txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtOtherIncome { get { return this._txtOtherIncome; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSalIncome_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtOtherIncome = value;
                textBox = this._txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.Label Label32 { get { return this._Label32; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label32 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label31 { get { return this._Label31; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label31 = value;
            }
        }

		internal virtual global::FarPoint.Win.Spread.FpSpread sprHPInterest { get { return this._sprHPInterest; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprHPInterest_Change);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprHPInterest_Advance);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprHPInterest_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeHandler;
                    fpSpread.Advance -= advanceHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown -= mouseDownHandler;
                }
                this._sprHPInterest = value;
                fpSpread = this._sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeHandler;
                    fpSpread.Advance += advanceHandler;
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown += mouseDownHandler;
                }
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1 { get { return this._sprHPInterest_Sheet1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._sprHPInterest_Sheet1 = value;
            }
        }

        private void FillHPInterestonBorrowedcapital()
		{
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			global::System.Data.DataTable table = Connect.GetTable(TPITRMod1.strsql);
			bool hasRows = table.Rows.Count > 0;
			if (hasRows)
			{
				short lastIndex = checked((short)(table.Rows.Count - 1));
				short rowIndex = 0;
				while ((int)rowIndex <= (int)lastIndex)
				{
					bool needsRow = (int)rowIndex >= this.sprHPInterest_Sheet1.RowCount;
					if (needsRow)
					{
						global::FarPoint.Win.Spread.SheetView sheet = this.sprHPInterest_Sheet1;
						global::FarPoint.Win.Spread.SheetView sheetView = sheet;
						sheet.RowCount = checked(sheetView.RowCount + 1);
					}
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 0].Text = table.Rows[(int)rowIndex]["HPNo"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 1].Text = table.Rows[(int)rowIndex]["InterestFrom"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 2].Text = table.Rows[(int)rowIndex]["BankName"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 3].Text = table.Rows[(int)rowIndex]["LoanACNo"].ToString();
					bool hasSanctionDate = global::Microsoft.VisualBasic.Information.IsDate(table.Rows[(int)rowIndex]["LoanSanctionDate"].ToString());
					if (hasSanctionDate)
					{
						this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 4].Text = table.Rows[(int)rowIndex]["LoanSanctionDate"].ToString();
					}
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(table.Rows[(int)rowIndex]["LoanTotAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(table.Rows[(int)rowIndex]["LoanOutStandingAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)rowIndex, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(table.Rows[(int)rowIndex]["IntAmt"].ToString()));
					checked
					{
						rowIndex += 1;
					}
				}
			}
			this.sprHPInterest_Change(null, null);
		}

		internal virtual global::System.Windows.Forms.Label Label210 { get { return this._Label210; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._Label210 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txttotHPInt { get { return this._txttotHPInt; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._txttotHPInt = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label19 { get { return this._Label19; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._Label19 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtInterest234I { get { return this._txtInterest234I; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtInterest234C_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtInterest234I;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtInterest234I = value;
                textBox = this._txtInterest234I;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.ComboBox cboCountry1 { get { return this._cboCountry1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._cboCountry1 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label96 { get { return this._Label96; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label96 = value;
            }
        }

		internal virtual global::System.Windows.Forms.ComboBox cboCountry { get { return this._cboCountry; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._cboCountry = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label64 { get { return this._Label64; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label64 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtRepCode { get { return this._txtRepCode; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._txtRepCode = value;
            }
        }

		internal virtual global::System.Windows.Forms.ComboBox cboSecAdd { get { return this._cboSecAdd; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboSecAdd_SelectedIndexChanged);
                global::System.Windows.Forms.ComboBox comboBox = this._cboSecAdd;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= eventHandler;
                }
                this._cboSecAdd = value;
                comboBox = this._cboSecAdd;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += eventHandler;
                }
            }
        }

		internal virtual global::System.Windows.Forms.Label Label163 { get { return this._Label163; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label163 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtTot80CCC { get { return this._txtTot80CCC; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._txtTot80CCC = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label180 { get { return this._Label180; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label180 = value;
            }
        }

		internal virtual global::FarPoint.Win.Spread.FpSpread spr80cccPensionfund { get { return this._spr80cccPensionfund; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(this.spr80cccPensionfund_MouseDown);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80cccPensionfund_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80cccPensionfund_Change);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._spr80cccPensionfund;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown -= mouseDownHandler;
                    fpSpread.Advance -= advanceHandler;
                    fpSpread.Change -= changeHandler;
                }
                this._spr80cccPensionfund = value;
                fpSpread = this._spr80cccPensionfund;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown += mouseDownHandler;
                    fpSpread.Advance += advanceHandler;
                    fpSpread.Change += changeHandler;
                }
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView spr80cccPensionfund_Sheet1 { get { return this._spr80cccPensionfund_Sheet1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._spr80cccPensionfund_Sheet1 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label178 { get { return this._Label178; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label178 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtZipCode1 { get { return this._txtZipCode1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._txtZipCode1 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label100 { get { return this._Label100; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label100 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtZipCode { get { return this._txtZipCode; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._txtZipCode = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label59 { get { return this._Label59; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._Label59 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label108 { get { return this._Label108; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._Label108 = value;
            }
        }

		internal virtual global::System.Windows.Forms.TextBox txtHPTotalIncome { get { return this._txtHPTotalIncome; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]  set
            {
                this._txtHPTotalIncome = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label63 { get { return this._Label63; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label63 = value;
            }
        }

		internal virtual global::System.Windows.Forms.Label Label500 { get { return this._Label500; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._Label500 = value;
            }
        }

		internal virtual global::FarPoint.Win.Spread.FpSpread sprPRANNo { get { return this._sprPRANNo; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprPRANNo_MouseDown);
                global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprPRANNo_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprPRANNo;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown -= mouseDownHandler;
                    fpSpread.Advance -= advanceHandler;
                }
                this._sprPRANNo = value;
                fpSpread = this._sprPRANNo;
                if (fpSpread != null)
                {
                    ((global::System.Windows.Forms.Control)fpSpread).MouseDown += mouseDownHandler;
                    fpSpread.Advance += advanceHandler;
                }
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprPRANNo_Sheet1 { get { return this._sprPRANNo_Sheet1; } [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                this._sprPRANNo_Sheet1 = value;
            }
        }
    }
}
