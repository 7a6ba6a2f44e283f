using System;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR2U_25 : Form
  {
    [AccessedThroughProperty("txtUnabsorbedAgriIncome")]
    private TextBox _txtUnabsorbedAgriIncome;
    [AccessedThroughProperty("Label210")]
    private Label _Label210;
    [AccessedThroughProperty("txtExpenditureIncome")]
    private TextBox _txtExpenditureIncome;
    [AccessedThroughProperty("Label211")]
    private Label _Label211;
    [AccessedThroughProperty("Label212")]
    private Label _Label212;
    [AccessedThroughProperty("Label189")]
    private Label _Label189;
    [AccessedThroughProperty("sprSTCG")]
    private FpSpread _sprSTCG;
    [AccessedThroughProperty("sprSTCG_Sheet1")]
    private SheetView _sprSTCG_Sheet1;
    [AccessedThroughProperty("sprLTCG")]
    private FpSpread _sprLTCG;
    [AccessedThroughProperty("sprLTCG_Sheet1")]
    private SheetView _sprLTCG_Sheet1;
    [AccessedThroughProperty("pnlSTCG1")]
    private Panel _pnlSTCG1;
    [AccessedThroughProperty("btnSTCG1")]
    private Button _btnSTCG1;
    [AccessedThroughProperty("sprSTCG1")]
    private FpSpread _sprSTCG1;
    [AccessedThroughProperty("sprSTCG1_Sheet1")]
    private SheetView _sprSTCG1_Sheet1;
    [AccessedThroughProperty("pnlSTCG2")]
    private Panel _pnlSTCG2;
    [AccessedThroughProperty("sprSTCG2")]
    private FpSpread _sprSTCG2;
    [AccessedThroughProperty("sprSTCG2_Sheet1")]
    private SheetView _sprSTCG2_Sheet1;
    [AccessedThroughProperty("btnSTCG2")]
    private Button _btnSTCG2;
    [AccessedThroughProperty("pnlLTCG7")]
    private Panel _pnlLTCG7;
    [AccessedThroughProperty("sprDeduct7")]
    private FpSpread _sprDeduct7;
    [AccessedThroughProperty("sprDeduct7_Sheet1")]
    private SheetView _sprDeduct7_Sheet1;
    [AccessedThroughProperty("btnLTCG7")]
    private Button _btnLTCG7;
    [AccessedThroughProperty("pnlLTCG8")]
    private Panel _pnlLTCG8;
    [AccessedThroughProperty("sprDeduct8")]
    private FpSpread _sprDeduct8;
    [AccessedThroughProperty("sprDeduct8_Sheet1")]
    private SheetView _sprDeduct8_Sheet1;
    [AccessedThroughProperty("btnLTCG8")]
    private Button _btnLTCG8;
    [AccessedThroughProperty("btnTenantDetails")]
    private Button _btnTenantDetails;
    [AccessedThroughProperty("grbTenant")]
    private GroupBox _grbTenant;
    [AccessedThroughProperty("sprTenantDetails")]
    private FpSpread _sprTenantDetails;
    [AccessedThroughProperty("sprTenantDetails_Sheet1")]
    private SheetView _sprTenantDetails_Sheet1;
    [AccessedThroughProperty("sprHouseProperty")]
    private FpSpread _sprHouseProperty;
    [AccessedThroughProperty("sprHouseProperty_Sheet1")]
    private SheetView _sprHouseProperty_Sheet1;
    [AccessedThroughProperty("sprITR2SchFAG")]
    private FpSpread _sprITR2SchFAG;
    [AccessedThroughProperty("sprITR2SchFAG_Sheet1")]
    private SheetView _sprITR2SchFAG_Sheet1;
    [AccessedThroughProperty("Label174")]
    private Label _Label174;
    [AccessedThroughProperty("txtTotalDeductionAllowable")]
    private TextBox _txtTotalDeductionAllowable;
    [AccessedThroughProperty("Label200")]
    private Label _Label200;
    [AccessedThroughProperty("Label198")]
    private Label _Label198;
    [AccessedThroughProperty("mnuOption")]
    private ContextMenuStrip _mnuOption;
    [AccessedThroughProperty("mnuInsertRow")]
    private ToolStripMenuItem _mnuInsertRow;
    [AccessedThroughProperty("mnuDeleteRow")]
    private ToolStripMenuItem _mnuDeleteRow;
    [AccessedThroughProperty("mnuPreview")]
    private ToolStripMenuItem _mnuPreview;
    [AccessedThroughProperty("mnuPrint")]
    private ToolStripMenuItem _mnuPrint;
    [AccessedThroughProperty("PicDSC")]
    private PictureBox _PicDSC;

    internal virtual TextBox txtUnabsorbedAgriIncome
    {
      get
      {
        return this._txtUnabsorbedAgriIncome;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.txtNetAgriIncome_TextChanged);
        TextBox txtUnabsorbedAgriIncome = this._txtUnabsorbedAgriIncome;
        if (txtUnabsorbedAgriIncome != null)
        {
          txtUnabsorbedAgriIncome.TextChanged -= eventHandler;
        }
        this._txtUnabsorbedAgriIncome = value;
        TextBox txtUnabsorbedAgriIncome1 = this._txtUnabsorbedAgriIncome;
        if (txtUnabsorbedAgriIncome1 == null)
          return;
        txtUnabsorbedAgriIncome1.TextChanged += eventHandler;
      }
    }

    internal virtual Label Label210
    {
      get
      {
        return this._Label210;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label210 = value;
      }
    }

    internal virtual TextBox txtExpenditureIncome
    {
      get
      {
        return this._txtExpenditureIncome;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.txtNetAgriIncome_TextChanged);
        TextBox txtExpenditureIncome = this._txtExpenditureIncome;
        if (txtExpenditureIncome != null)
        {
          txtExpenditureIncome.TextChanged -= eventHandler;
        }
        this._txtExpenditureIncome = value;
        TextBox txtExpenditureIncome1 = this._txtExpenditureIncome;
        if (txtExpenditureIncome1 == null)
          return;
        txtExpenditureIncome1.TextChanged += eventHandler;
      }
    }

    internal virtual Label Label211
    {
      get
      {
        return this._Label211;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label211 = value;
      }
    }

    internal virtual Label Label212
    {
      get
      {
        return this._Label212;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label212 = value;
      }
    }

    internal virtual Label Label189
    {
      get
      {
        return this._Label189;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label189 = value;
      }
    }

    internal virtual FpSpread sprSTCG
    {
      get
      {
        return this._sprSTCG;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprSTCG_ButtonClicked);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSTCG_Change);
        EventHandler eventHandler = new EventHandler(this.sprSTCG_MouseEnter);
        FpSpread sprStcg = this._sprSTCG;
        if (sprStcg != null)
        {
          sprStcg.ButtonClicked -= notifyEventHandler;
          sprStcg.Change -= changeEventHandler;
          ((Control) sprStcg).MouseEnter -= eventHandler;
        }
        this._sprSTCG = value;
        FpSpread sprStcg1 = this._sprSTCG;
        if (sprStcg1 == null)
          return;
        sprStcg1.ButtonClicked += notifyEventHandler;
        sprStcg1.Change += changeEventHandler;
        ((Control) sprStcg1).MouseEnter += eventHandler;
      }
    }

    internal virtual SheetView sprSTCG_Sheet1
    {
      get
      {
        return this._sprSTCG_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSTCG_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprLTCG
    {
      get
      {
        return this._sprLTCG;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprLTCG_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
        EventHandler eventHandler = new EventHandler(this.sprLTCG_MouseEnter);
        FpSpread sprLtcg = this._sprLTCG;
        if (sprLtcg != null)
        {
          sprLtcg.Change -= changeEventHandler;
          sprLtcg.ButtonClicked -= notifyEventHandler;
          ((Control) sprLtcg).MouseEnter -= eventHandler;
        }
        this._sprLTCG = value;
        FpSpread sprLtcg1 = this._sprLTCG;
        if (sprLtcg1 == null)
          return;
        sprLtcg1.Change += changeEventHandler;
        sprLtcg1.ButtonClicked += notifyEventHandler;
        ((Control) sprLtcg1).MouseEnter += eventHandler;
      }
    }

    internal virtual SheetView sprLTCG_Sheet1
    {
      get
      {
        return this._sprLTCG_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprLTCG_Sheet1 = value;
      }
    }

    internal virtual Panel pnlSTCG1
    {
      get
      {
        return this._pnlSTCG1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._pnlSTCG1 = value;
      }
    }

    internal virtual Button btnSTCG1
    {
      get
      {
        return this._btnSTCG1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnSTCG1_Click);
        Button btnStcg1 = this._btnSTCG1;
        if (btnStcg1 != null)
        {
          btnStcg1.Click -= eventHandler;
        }
        this._btnSTCG1 = value;
        Button btnStcg1_1 = this._btnSTCG1;
        if (btnStcg1_1 == null)
          return;
        btnStcg1_1.Click += eventHandler;
      }
    }

    internal virtual FpSpread sprSTCG1
    {
      get
      {
        return this._sprSTCG1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprSTCG1_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSTCG1_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSTCG1_MouseDown);
        FpSpread sprStcg1 = this._sprSTCG1;
        if (sprStcg1 != null)
        {
          sprStcg1.Advance -= advanceEventHandler;
          sprStcg1.Change -= changeEventHandler;
          ((Control) sprStcg1).MouseDown -= mouseEventHandler;
        }
        this._sprSTCG1 = value;
        FpSpread sprStcg1_1 = this._sprSTCG1;
        if (sprStcg1_1 == null)
          return;
        sprStcg1_1.Advance += advanceEventHandler;
        sprStcg1_1.Change += changeEventHandler;
        ((Control) sprStcg1_1).MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprSTCG1_Sheet1
    {
      get
      {
        return this._sprSTCG1_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSTCG1_Sheet1 = value;
      }
    }

    internal virtual Panel pnlSTCG2
    {
      get
      {
        return this._pnlSTCG2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._pnlSTCG2 = value;
      }
    }

    internal virtual FpSpread sprSTCG2
    {
      get
      {
        return this._sprSTCG2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprSTCG2_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSTCG2_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSTCG2_MouseDown);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprSTCG2_ComboCloseUp);
        FpSpread sprStcg2 = this._sprSTCG2;
        if (sprStcg2 != null)
        {
          sprStcg2.Advance -= advanceEventHandler;
          sprStcg2.Change -= changeEventHandler;
          ((Control) sprStcg2).MouseDown -= mouseEventHandler;
          sprStcg2.ComboCloseUp -= notifyEventHandler;
        }
        this._sprSTCG2 = value;
        FpSpread sprStcg2_1 = this._sprSTCG2;
        if (sprStcg2_1 == null)
          return;
        sprStcg2_1.Advance += advanceEventHandler;
        sprStcg2_1.Change += changeEventHandler;
        ((Control) sprStcg2_1).MouseDown += mouseEventHandler;
        sprStcg2_1.ComboCloseUp += notifyEventHandler;
      }
    }

    internal virtual SheetView sprSTCG2_Sheet1
    {
      get
      {
        return this._sprSTCG2_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSTCG2_Sheet1 = value;
      }
    }

    internal virtual Button btnSTCG2
    {
      get
      {
        return this._btnSTCG2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnSTCG2_Click);
        Button btnStcg2 = this._btnSTCG2;
        if (btnStcg2 != null)
        {
          btnStcg2.Click -= eventHandler;
        }
        this._btnSTCG2 = value;
        Button btnStcg2_1 = this._btnSTCG2;
        if (btnStcg2_1 == null)
          return;
        btnStcg2_1.Click += eventHandler;
      }
    }

    protected virtual Panel pnlLTCG7
    {
      get
      {
        return this._pnlLTCG7;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._pnlLTCG7 = value;
      }
    }

    internal virtual FpSpread sprDeduct7
    {
      get
      {
        return this._sprDeduct7;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprDeduct7_MouseDown);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprDeduct7_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprDeduct7_Change);
        FpSpread sprDeduct7 = this._sprDeduct7;
        if (sprDeduct7 != null)
        {
          ((Control) sprDeduct7).MouseDown -= mouseEventHandler;
          sprDeduct7.Advance -= advanceEventHandler;
          sprDeduct7.Change -= changeEventHandler;
        }
        this._sprDeduct7 = value;
        FpSpread sprDeduct7_1 = this._sprDeduct7;
        if (sprDeduct7_1 == null)
          return;
        ((Control) sprDeduct7_1).MouseDown += mouseEventHandler;
        sprDeduct7_1.Advance += advanceEventHandler;
        sprDeduct7_1.Change += changeEventHandler;
      }
    }

    internal virtual SheetView sprDeduct7_Sheet1
    {
      get
      {
        return this._sprDeduct7_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprDeduct7_Sheet1 = value;
      }
    }

    internal virtual Button btnLTCG7
    {
      get
      {
        return this._btnLTCG7;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnLTCG7_Click);
        Button btnLtcg7 = this._btnLTCG7;
        if (btnLtcg7 != null)
        {
          btnLtcg7.Click -= eventHandler;
        }
        this._btnLTCG7 = value;
        Button btnLtcg7_1 = this._btnLTCG7;
        if (btnLtcg7_1 == null)
          return;
        btnLtcg7_1.Click += eventHandler;
      }
    }

    internal virtual Panel pnlLTCG8
    {
      get
      {
        return this._pnlLTCG8;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._pnlLTCG8 = value;
      }
    }

    internal virtual FpSpread sprDeduct8
    {
      get
      {
        return this._sprDeduct8;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprDeduct8_ComboCloseUp);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprDeduct8_MouseDown);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprDeduct8_Change);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprDeduct8_Advance);
        FpSpread sprDeduct8 = this._sprDeduct8;
        if (sprDeduct8 != null)
        {
          sprDeduct8.ComboCloseUp -= notifyEventHandler;
          ((Control) sprDeduct8).MouseDown -= mouseEventHandler;
          sprDeduct8.Change -= changeEventHandler;
          sprDeduct8.Advance -= advanceEventHandler;
        }
        this._sprDeduct8 = value;
        FpSpread sprDeduct8_1 = this._sprDeduct8;
        if (sprDeduct8_1 == null)
          return;
        sprDeduct8_1.ComboCloseUp += notifyEventHandler;
        ((Control) sprDeduct8_1).MouseDown += mouseEventHandler;
        sprDeduct8_1.Change += changeEventHandler;
        sprDeduct8_1.Advance += advanceEventHandler;
      }
    }

    internal virtual SheetView sprDeduct8_Sheet1
    {
      get
      {
        return this._sprDeduct8_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprDeduct8_Sheet1 = value;
      }
    }

    internal virtual Button btnLTCG8
    {
      get
      {
        return this._btnLTCG8;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnLTCG8_Click);
        Button btnLtcg8 = this._btnLTCG8;
        if (btnLtcg8 != null)
        {
          btnLtcg8.Click -= eventHandler;
        }
        this._btnLTCG8 = value;
        Button btnLtcg8_1 = this._btnLTCG8;
        if (btnLtcg8_1 == null)
          return;
        btnLtcg8_1.Click += eventHandler;
      }
    }

    internal virtual Button btnTenantDetails
    {
      get
      {
        return this._btnTenantDetails;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnTenantDetails_Click);
        Button btnTenantDetails = this._btnTenantDetails;
        if (btnTenantDetails != null)
        {
          btnTenantDetails.Click -= eventHandler;
        }
        this._btnTenantDetails = value;
        Button btnTenantDetails1 = this._btnTenantDetails;
        if (btnTenantDetails1 == null)
          return;
        btnTenantDetails1.Click += eventHandler;
      }
    }

    internal virtual GroupBox grbTenant
    {
      get
      {
        return this._grbTenant;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._grbTenant = value;
      }
    }

    internal virtual FpSpread sprTenantDetails
    {
      get
      {
        return this._sprTenantDetails;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprTenantDetails_MouseDown);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprTenantDetails_Advance);
        FpSpread sprTenantDetails = this._sprTenantDetails;
        if (sprTenantDetails != null)
        {
          ((Control) sprTenantDetails).MouseDown -= mouseEventHandler;
          sprTenantDetails.Advance -= advanceEventHandler;
        }
        this._sprTenantDetails = value;
        FpSpread sprTenantDetails1 = this._sprTenantDetails;
        if (sprTenantDetails1 == null)
          return;
        ((Control) sprTenantDetails1).MouseDown += mouseEventHandler;
        sprTenantDetails1.Advance += advanceEventHandler;
      }
    }

    internal virtual SheetView sprTenantDetails_Sheet1
    {
      get
      {
        return this._sprTenantDetails_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprTenantDetails_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprHouseProperty
    {
      get
      {
        return this._sprHouseProperty;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprHouseProperty_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprHouseProperty_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprHouseProperty_MouseDown);
        FpSpread sprHouseProperty = this._sprHouseProperty;
        if (sprHouseProperty != null)
        {
          sprHouseProperty.Advance -= advanceEventHandler;
          sprHouseProperty.Change -= changeEventHandler;
          ((Control) sprHouseProperty).MouseDown -= mouseEventHandler;
        }
        this._sprHouseProperty = value;
        FpSpread sprHouseProperty1 = this._sprHouseProperty;
        if (sprHouseProperty1 == null)
          return;
        sprHouseProperty1.Advance += advanceEventHandler;
        sprHouseProperty1.Change += changeEventHandler;
        ((Control) sprHouseProperty1).MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprHouseProperty_Sheet1
    {
      get
      {
        return this._sprHouseProperty_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprHouseProperty_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprITR2SchFAG
    {
      get
      {
        return this._sprITR2SchFAG;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprITR2SchFAG_ComboCloseUp);
        EventHandler eventHandler1 = new EventHandler(this.sprITR2SchFAG_Enter);
        EventHandler eventHandler2 = new EventHandler(this.sprITR2SchFAG_Leave);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprITR2SchFAG_MouseDown);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprITR2SchFAG_Advance);
        FpSpread sprItr2SchFag = this._sprITR2SchFAG;
        if (sprItr2SchFag != null)
        {
          sprItr2SchFag.ComboCloseUp -= notifyEventHandler;
          ((Control) sprItr2SchFag).Enter -= eventHandler1;
          ((Control) sprItr2SchFag).Leave -= eventHandler2;
          ((Control) sprItr2SchFag).MouseDown -= mouseEventHandler;
          sprItr2SchFag.Advance -= advanceEventHandler;
        }
        this._sprITR2SchFAG = value;
        FpSpread sprItr2SchFag1 = this._sprITR2SchFAG;
        if (sprItr2SchFag1 == null)
          return;
        sprItr2SchFag1.ComboCloseUp += notifyEventHandler;
        ((Control) sprItr2SchFag1).Enter += eventHandler1;
        ((Control) sprItr2SchFag1).Leave += eventHandler2;
        ((Control) sprItr2SchFag1).MouseDown += mouseEventHandler;
        sprItr2SchFag1.Advance += advanceEventHandler;
      }
    }

    internal virtual SheetView sprITR2SchFAG_Sheet1
    {
      get
      {
        return this._sprITR2SchFAG_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprITR2SchFAG_Sheet1 = value;
      }
    }

    internal virtual Label Label174
    {
      get
      {
        return this._Label174;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label174 = value;
      }
    }

    internal virtual TextBox txtTotalDeductionAllowable
    {
      get
      {
        return this._txtTotalDeductionAllowable;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.txtTotalDeductionAllowable_TextChanged);
        TextBox deductionAllowable = this._txtTotalDeductionAllowable;
        if (deductionAllowable != null)
        {
          deductionAllowable.TextChanged -= eventHandler;
        }
        this._txtTotalDeductionAllowable = value;
        TextBox deductionAllowable1 = this._txtTotalDeductionAllowable;
        if (deductionAllowable1 == null)
          return;
        deductionAllowable1.TextChanged += eventHandler;
      }
    }

    internal virtual Label Label200
    {
      get
      {
        return this._Label200;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label200 = value;
      }
    }

    internal virtual Label Label198
    {
      get
      {
        return this._Label198;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label198 = value;
      }
    }

    internal virtual ContextMenuStrip mnuOption
    {
      get
      {
        return this._mnuOption;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._mnuOption = value;
      }
    }

    internal virtual ToolStripMenuItem mnuInsertRow
    {
      get
      {
        return this._mnuInsertRow;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.mnuInsertRow_Click);
        ToolStripMenuItem mnuInsertRow = this._mnuInsertRow;
        if (mnuInsertRow != null)
        {
          mnuInsertRow.Click -= eventHandler;
        }
        this._mnuInsertRow = value;
        ToolStripMenuItem mnuInsertRow1 = this._mnuInsertRow;
        if (mnuInsertRow1 == null)
          return;
        mnuInsertRow1.Click += eventHandler;
      }
    }

    internal virtual ToolStripMenuItem mnuDeleteRow
    {
      get
      {
        return this._mnuDeleteRow;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.mnuDeleteRow_Click);
        ToolStripMenuItem mnuDeleteRow = this._mnuDeleteRow;
        if (mnuDeleteRow != null)
        {
          mnuDeleteRow.Click -= eventHandler;
        }
        this._mnuDeleteRow = value;
        ToolStripMenuItem mnuDeleteRow1 = this._mnuDeleteRow;
        if (mnuDeleteRow1 == null)
          return;
        mnuDeleteRow1.Click += eventHandler;
      }
    }

    internal virtual ToolStripMenuItem mnuPreview
    {
      get
      {
        return this._mnuPreview;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.mnuPreview_Click);
        ToolStripMenuItem mnuPreview = this._mnuPreview;
        if (mnuPreview != null)
        {
          mnuPreview.Click -= eventHandler;
        }
        this._mnuPreview = value;
        ToolStripMenuItem mnuPreview1 = this._mnuPreview;
        if (mnuPreview1 == null)
          return;
        mnuPreview1.Click += eventHandler;
      }
    }

    internal virtual ToolStripMenuItem mnuPrint
    {
      get
      {
        return this._mnuPrint;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.mnuPrint_Click);
        ToolStripMenuItem mnuPrint = this._mnuPrint;
        if (mnuPrint != null)
        {
          mnuPrint.Click -= eventHandler;
        }
        this._mnuPrint = value;
        ToolStripMenuItem mnuPrint1 = this._mnuPrint;
        if (mnuPrint1 == null)
          return;
        mnuPrint1.Click += eventHandler;
      }
    }

    internal virtual PictureBox PicDSC
    {
      get
      {
        return this._PicDSC;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.PicDSC_Click);
        PictureBox picDsc = this._PicDSC;
        if (picDsc != null)
        {
          picDsc.Click -= eventHandler;
        }
        this._PicDSC = value;
        PictureBox picDsc1 = this._PicDSC;
        if (picDsc1 == null)
          return;
        picDsc1.Click += eventHandler;
      }
    }
  }
}
