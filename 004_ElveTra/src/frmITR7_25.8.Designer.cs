namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			get
			{
				return _sprITR2SchFAF;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAF_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAF_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler KeyEventHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyDown);
				System.Windows.Forms.KeyEventHandler KeyEventHandler1 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAF_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAF_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAF_Leave);
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.Advance -= AdvanceEventHandler;
					_sprITR2SchFAF.ComboCloseUp -= EditorNotifyEventHandler;
					_sprITR2SchFAF.KeyDown -= KeyEventHandler;
					_sprITR2SchFAF.KeyUp -= KeyEventHandler1;
					_sprITR2SchFAF.MouseDown -= MouseEventHandler;
					_sprITR2SchFAF.Enter -= EventHandler;
					_sprITR2SchFAF.Leave -= EventHandler1;
				}

				_sprITR2SchFAF = value;
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.Advance += AdvanceEventHandler;
					_sprITR2SchFAF.ComboCloseUp += EditorNotifyEventHandler;
					_sprITR2SchFAF.KeyDown += KeyEventHandler;
					_sprITR2SchFAF.KeyUp += KeyEventHandler1;
					_sprITR2SchFAF.MouseDown += MouseEventHandler;
					_sprITR2SchFAF.Enter += EventHandler;
					_sprITR2SchFAF.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get
			{
				return _sprITR2SchFAF_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAF_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get
			{
				return _sprITR2SchFAE;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAE_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAE_ComboCloseUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAE_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAE_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAE_Leave);
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.Advance -= AdvanceEventHandler;
					_sprITR2SchFAE.ComboCloseUp -= EditorNotifyEventHandler;
					_sprITR2SchFAE.MouseDown -= MouseEventHandler;
					_sprITR2SchFAE.Enter -= EventHandler;
					_sprITR2SchFAE.Leave -= EventHandler1;
				}

				_sprITR2SchFAE = value;
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.Advance += AdvanceEventHandler;
					_sprITR2SchFAE.ComboCloseUp += EditorNotifyEventHandler;
					_sprITR2SchFAE.MouseDown += MouseEventHandler;
					_sprITR2SchFAE.Enter += EventHandler;
					_sprITR2SchFAE.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return _sprITR2SchFAE_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAE_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get
			{
				return _sprITR2SchFAD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAD_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAD_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler KeyEventHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyDown);
				System.Windows.Forms.KeyEventHandler KeyEventHandler1 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAD_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAD_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAD_Leave);
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.Advance -= AdvanceEventHandler;
					_sprITR2SchFAD.ComboCloseUp -= EditorNotifyEventHandler;
					_sprITR2SchFAD.KeyDown -= KeyEventHandler;
					_sprITR2SchFAD.KeyUp -= KeyEventHandler1;
					_sprITR2SchFAD.MouseDown -= MouseEventHandler;
					_sprITR2SchFAD.Enter -= EventHandler;
					_sprITR2SchFAD.Leave -= EventHandler1;
				}

				_sprITR2SchFAD = value;
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.Advance += AdvanceEventHandler;
					_sprITR2SchFAD.ComboCloseUp += EditorNotifyEventHandler;
					_sprITR2SchFAD.KeyDown += KeyEventHandler;
					_sprITR2SchFAD.KeyUp += KeyEventHandler1;
					_sprITR2SchFAD.MouseDown += MouseEventHandler;
					_sprITR2SchFAD.Enter += EventHandler;
					_sprITR2SchFAD.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
		{
			get
			{
				return _sprITR2SchFAD_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAD_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
		{
			get
			{
				return _sprITR2SchFAC;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAC_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler KeyEventHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyDown);
				System.Windows.Forms.KeyEventHandler KeyEventHandler1 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAC_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAC_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAC_Leave);
				if (_sprITR2SchFAC != null)
				{
					_sprITR2SchFAC.Advance -= AdvanceEventHandler;
					_sprITR2SchFAC.ComboCloseUp -= EditorNotifyEventHandler;
					_sprITR2SchFAC.KeyDown -= KeyEventHandler;
					_sprITR2SchFAC.KeyUp -= KeyEventHandler1;
					_sprITR2SchFAC.MouseDown -= MouseEventHandler;
					_sprITR2SchFAC.Enter -= EventHandler;
					_sprITR2SchFAC.Leave -= EventHandler1;
				}

				_sprITR2SchFAC = value;
				if (_sprITR2SchFAC != null)
				{
					_sprITR2SchFAC.Advance += AdvanceEventHandler;
					_sprITR2SchFAC.ComboCloseUp += EditorNotifyEventHandler;
					_sprITR2SchFAC.KeyDown += KeyEventHandler;
					_sprITR2SchFAC.KeyUp += KeyEventHandler1;
					_sprITR2SchFAC.MouseDown += MouseEventHandler;
					_sprITR2SchFAC.Enter += EventHandler;
					_sprITR2SchFAC.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
		{
			get
			{
				return _sprITR2SchFAB;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAB_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler KeyEventHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyDown);
				System.Windows.Forms.KeyEventHandler KeyEventHandler1 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAB_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAb_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAb_Leave);
				if (_sprITR2SchFAB != null)
				{
					_sprITR2SchFAB.Advance -= AdvanceEventHandler;
					_sprITR2SchFAB.ComboCloseUp -= EditorNotifyEventHandler;
					_sprITR2SchFAB.KeyDown -= KeyEventHandler;
					_sprITR2SchFAB.KeyUp -= KeyEventHandler1;
					_sprITR2SchFAB.MouseDown -= MouseEventHandler;
					_sprITR2SchFAB.Enter -= EventHandler;
					_sprITR2SchFAB.Leave -= EventHandler1;
				}

				_sprITR2SchFAB = value;
				if (_sprITR2SchFAB != null)
				{
					_sprITR2SchFAB.Advance += AdvanceEventHandler;
					_sprITR2SchFAB.ComboCloseUp += EditorNotifyEventHandler;
					_sprITR2SchFAB.KeyDown += KeyEventHandler;
					_sprITR2SchFAB.KeyUp += KeyEventHandler1;
					_sprITR2SchFAB.MouseDown += MouseEventHandler;
					_sprITR2SchFAB.Enter += EventHandler;
					_sprITR2SchFAB.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
		{
			get
			{
				return _sprSchITR2FAA;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler KeyEventHandler = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyDown);
				System.Windows.Forms.KeyEventHandler KeyEventHandler1 = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyUp);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprSchITR2FAA_MouseDown);
				System.EventHandler EventHandler = new System.EventHandler(sprSchITR2FAA_Enter);
				System.EventHandler EventHandler1 = new System.EventHandler(sprSchITR2FAA_Leave);
				if (_sprSchITR2FAA != null)
				{
					_sprSchITR2FAA.Advance -= AdvanceEventHandler;
					_sprSchITR2FAA.ComboCloseUp -= EditorNotifyEventHandler;
					_sprSchITR2FAA.KeyDown -= KeyEventHandler;
					_sprSchITR2FAA.KeyUp -= KeyEventHandler1;
					_sprSchITR2FAA.MouseDown -= MouseEventHandler;
					_sprSchITR2FAA.Enter -= EventHandler;
					_sprSchITR2FAA.Leave -= EventHandler1;
				}

				_sprSchITR2FAA = value;
				if (_sprSchITR2FAA != null)
				{
					_sprSchITR2FAA.Advance += AdvanceEventHandler;
					_sprSchITR2FAA.ComboCloseUp += EditorNotifyEventHandler;
					_sprSchITR2FAA.KeyDown += KeyEventHandler;
					_sprSchITR2FAA.KeyUp += KeyEventHandler1;
					_sprSchITR2FAA.MouseDown += MouseEventHandler;
					_sprSchITR2FAA.Enter += EventHandler;
					_sprSchITR2FAA.Leave += EventHandler1;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label625;

		internal virtual System.Windows.Forms.Label Label625
		{
			get
			{
				return _Label625;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label625 = value;
			}
		}

		private System.Windows.Forms.Label _Label626;

		internal virtual System.Windows.Forms.Label Label626
		{
			get
			{
				return _Label626;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label626 = value;
			}
		}

		private System.Windows.Forms.Label _Label627;

		internal virtual System.Windows.Forms.Label Label627
		{
			get
			{
				return _Label627;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label627 = value;
			}
		}

		private System.Windows.Forms.Label _Label628;

		internal virtual System.Windows.Forms.Label Label628
		{
			get
			{
				return _Label628;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label628 = value;
			}
		}

		private System.Windows.Forms.Label _Label629;

		internal virtual System.Windows.Forms.Label Label629
		{
			get
			{
				return _Label629;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label629 = value;
			}
		}

		private System.Windows.Forms.Label _Label651;

		internal virtual System.Windows.Forms.Label Label651
		{
			get
			{
				return _Label651;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label651 = value;
			}
		}

		private System.Windows.Forms.Label _Label652;

		internal virtual System.Windows.Forms.Label Label652
		{
			get
			{
				return _Label652;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label652 = value;
			}
		}

		private System.Windows.Forms.ContextMenuStrip _mnuOption;

		internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
		{
			get
			{
				return _mnuOption;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mnuOption = value;
			}
		}

		private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return _mnuInsertRow;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(mnuInsertRow_Click);
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click -= EventHandler;
				}

				_mnuInsertRow = value;
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(mnuDeleteRow_Click);
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click -= EventHandler;
				}

				_mnuDeleteRow = value;
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
		{
			get
			{
				return _mnuPreview;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(mnuPreview_Click);
				if (_mnuPreview != null)
				{
					_mnuPreview.Click -= EventHandler;
				}

				_mnuPreview = value;
				if (_mnuPreview != null)
				{
					_mnuPreview.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
		{
			get
			{
				return _mnuPrint;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(mnuPrint_Click);
				if (_mnuPrint != null)
				{
					_mnuPrint.Click -= EventHandler;
				}

				_mnuPrint = value;
				if (_mnuPrint != null)
				{
					_mnuPrint.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label191;

		internal virtual System.Windows.Forms.Label Label191
		{
			get
			{
				return _Label191;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label191 = value;
			}
		}

		private System.Windows.Forms.PictureBox _PicDSC;

		internal virtual System.Windows.Forms.PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(PicDSC_Click);
				if (_PicDSC != null)
				{
					_PicDSC.Click -= EventHandler;
				}

				_PicDSC = value;
				if (_PicDSC != null)
				{
					_PicDSC.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _lblDSCUseManual;

		internal virtual System.Windows.Forms.Label lblDSCUseManual
		{
			get
			{
				return _lblDSCUseManual;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(lblDSCUseManual_Click);
				if (_lblDSCUseManual != null)
				{
					_lblDSCUseManual.Click -= EventHandler;
				}

				_lblDSCUseManual = value;
				if (_lblDSCUseManual != null)
				{
					_lblDSCUseManual.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _lblValidation;

		internal virtual System.Windows.Forms.Label lblValidation
		{
			get
			{
				return _lblValidation;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler EventHandler = new System.EventHandler(Label613_Click);
				if (_lblValidation != null)
				{
					_lblValidation.Click -= EventHandler;
				}

				_lblValidation = value;
				if (_lblValidation != null)
				{
					_lblValidation.Click += EventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtPercntAnyTrade;

		internal virtual System.Windows.Forms.TextBox txtPercntAnyTrade
		{
			get
			{
				return _txtPercntAnyTrade;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtPercntAnyTrade = value;
			}
		}

		private System.Windows.Forms.TextBox _txtPercntNatOfTrade;

		internal virtual System.Windows.Forms.TextBox txtPercntNatOfTrade
		{
			get
			{
				return _txtPercntNatOfTrade;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtPercntNatOfTrade = value;
			}
		}

		private System.Windows.Forms.Label _Label216;

		internal virtual System.Windows.Forms.Label Label216
		{
			get
			{
				return _Label216;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label216 = value;
			}
		}

		private System.Windows.Forms.Label _Label623;

		internal virtual System.Windows.Forms.Label Label623
		{
			get
			{
				return _Label623;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label623 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC16
		{
			get
			{
				return _sprSchAMTC16;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC16 = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
		{
			get
			{
				return _sprSchAMTC16_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC16_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label653;

		internal virtual System.Windows.Forms.Label Label653
		{
			get
			{
				return _Label653;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label653 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSchPTIIncome;

		internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
		{
			get
			{
				return _txtSchPTIIncome;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTIIncome = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSchPTITDS;

		internal virtual System.Windows.Forms.TextBox txtSchPTITDS
		{
			get
			{
				return _txtSchPTITDS;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTITDS = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprPTI;

		internal virtual FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprPTI_Advance);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprPTI_Change);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprPTI_MouseDown);
				if (_sprPTI != null)
				{
					_sprPTI.Advance -= AdvanceEventHandler;
					_sprPTI.Change -= ChangeEventHandler;
					_sprPTI.MouseDown -= MouseEventHandler;
				}

				_sprPTI = value;
				if (_sprPTI != null)
				{
					_sprPTI.Advance += AdvanceEventHandler;
					_sprPTI.Change += ChangeEventHandler;
					_sprPTI.MouseDown += MouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return _sprPTI_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprPTI_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label654;

		internal virtual System.Windows.Forms.Label Label654
		{
			get
			{
				return _Label654;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label654 = value;
			}
		}
	}
}
