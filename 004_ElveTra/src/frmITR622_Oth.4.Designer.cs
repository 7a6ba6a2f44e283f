using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR622_Oth : Form
	{
		internal virtual Label Label33
		{
			get
			{
				return _Label33;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread26
		{
			get
			{
				return _FpSpread26;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread26 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView26
		{
			get
			{
				return _SheetView26;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView26 = value;
			}
		}

		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label34 = value;
			}
		}

		internal virtual Label Label35
		{
			get
			{
				return _Label35;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label35 = value;
			}
		}

		internal virtual Label Label36
		{
			get
			{
				return _Label36;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}

		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsAcqustSharesSecuritiesSU
		{
			get
			{
				return _sprDtlsAcqustSharesSecuritiesSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsAcqustSharesSecuritiesSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsAcqustSharesSecuritiesSU_MouseDown;
				EventHandler eventHandler = sprDtlsAcqustSharesSecuritiesSU_Leave;
				EventHandler eventHandler2 = sprDtlsAcqustSharesSecuritiesSU_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsAcqustSharesSecuritiesSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsAcqustSharesSecuritiesSU = value;
				fpSpread = _sprDtlsAcqustSharesSecuritiesSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDtlsAcqustSharesSecuritiesSU_Sheet1
		{
			get
			{
				return _sprDtlsAcqustSharesSecuritiesSU_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsAcqustSharesSecuritiesSU_Sheet1 = value;
			}
		}

		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsVehiclestransportSU
		{
			get
			{
				return _sprDtlsVehiclestransportSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsVehiclestransportSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsVehiclestransportSU_MouseDown;
				EventHandler eventHandler = sprDtlsVehiclestransportSU_Leave;
				EventHandler eventHandler2 = sprDtlsVehiclestransportSU_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsVehiclestransportSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsVehiclestransportSU = value;
				fpSpread = _sprDtlsVehiclestransportSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDtlsVehiclestransportSU_Sheet1
		{
			get
			{
				return _sprDtlsVehiclestransportSU_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsVehiclestransportSU_Sheet1 = value;
			}
		}

		internal virtual Label Label40
		{
			get
			{
				return _Label40;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}

		internal virtual Label Label41
		{
			get
			{
				return _Label41;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsArchaeologicalCollctSU
		{
			get
			{
				return _sprDtlsArchaeologicalCollctSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsArchaeologicalCollctSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsArchaeologicalCollctSU_MouseDown;
				EventHandler eventHandler = sprDtlsArchaeologicalCollctSU_Leave;
				EventHandler eventHandler2 = FpSpread30_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsArchaeologicalCollctSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsArchaeologicalCollctSU = value;
				fpSpread = _sprDtlsArchaeologicalCollctSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDtlsArchaeologicalCollctSU_Sheet1
		{
			get
			{
				return _sprDtlsArchaeologicalCollctSU_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsArchaeologicalCollctSU_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsJewelleryAcquiredSU
		{
			get
			{
				return _sprDtlsJewelleryAcquiredSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsJewelleryAcquiredSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsJewelleryAcquiredSU_MouseDown;
				EventHandler eventHandler = sprDtlsJewelleryAcquiredSU_Leave;
				EventHandler eventHandler2 = sprDtlsJewelleryAcquiredSU_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsJewelleryAcquiredSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsJewelleryAcquiredSU = value;
				fpSpread = _sprDtlsJewelleryAcquiredSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDtlsJewelleryAcquiredSU_Sheet1
		{
			get
			{
				return _sprDtlsJewelleryAcquiredSU_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsJewelleryAcquiredSU_Sheet1 = value;
			}
		}

		internal virtual Label Label42
		{
			get
			{
				return _Label42;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}

		internal virtual Label Label43
		{
			get
			{
				return _Label43;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsLiabilitiesSU
		{
			get
			{
				return _sprDtlsLiabilitiesSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsLiabilitiesSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsLiabilitiesSU_MouseDown;
				EventHandler eventHandler = sprDtlsLiabilitiesSU_Leave;
				EventHandler eventHandler2 = sprDtlsLiabilitiesSU_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsLiabilitiesSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsLiabilitiesSU = value;
				fpSpread = _sprDtlsLiabilitiesSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual Button btnSave
		{
			get
			{
				return _btnSave;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSave_Click;
				Button btnSave = _btnSave;
				if (btnSave != null)
				{
					btnSave.Click -= value2;
				}
				_btnSave = value;
				btnSave = _btnSave;
				if (btnSave != null)
				{
					btnSave.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDtlsLiabilitiesSU_Sheet1
		{
			get
			{
				return _sprDtlsLiabilitiesSU_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsLiabilitiesSU_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsSHEndPreviousYearSU
		{
			get
			{
				return _sprDtlsSHEndPreviousYearSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsSHEndPreviousYearSU_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsSHEndPreviousYearSU_MouseDown;
				EventHandler eventHandler = sprDtlsSHEndPreviousYearSU_Leave;
				EventHandler eventHandler2 = sprDtlsSHEndPreviousYearSU_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsSHEndPreviousYearSU;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsSHEndPreviousYearSU = value;
				fpSpread = _sprDtlsSHEndPreviousYearSU;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDtlsLoansAdvancesUC
		{
			get
			{
				return _sprDtlsLoansAdvancesUC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprDtlsLoansAdvancesUC_Advance;
				MouseEventHandler mouseEventHandler = sprDtlsLoansAdvancesUC_MouseDown;
				EventHandler eventHandler = sprDtlsLoansAdvancesUC_Leave;
				EventHandler eventHandler2 = sprDtlsLoansAdvancesUC_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDtlsLoansAdvancesUC;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Leave -= eventHandler;
					fpSpread.Enter -= eventHandler2;
				}
				_sprDtlsLoansAdvancesUC = value;
				fpSpread = _sprDtlsLoansAdvancesUC;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Leave += eventHandler;
					fpSpread.Enter += eventHandler2;
				}
			}
		}

		internal virtual ContextMenuStrip mnuOption
		{
			get
			{
				return _mnuOption;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mnuOption = value;
			}
		}

		internal virtual ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuDeleteRow_Click;
				ToolStripMenuItem mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click -= value2;
				}
				_mnuDeleteRow = value;
				mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click += value2;
				}
			}
		}

		internal virtual Button btnClose
		{
			get
			{
				return _btnClose;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnClose_Click;
				Button btnClose = _btnClose;
				if (btnClose != null)
				{
					btnClose.Click -= value2;
				}
				_btnClose = value;
				btnClose = _btnClose;
				if (btnClose != null)
				{
					btnClose.Click += value2;
				}
			}
		}
	}
}
