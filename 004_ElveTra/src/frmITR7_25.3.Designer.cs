using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
  public partial class frmITR7_25 : Form
  {
    [AccessedThroughProperty("txtTaxPayableOnTotalIncome")]
    private TextBox _txtTaxPayableOnTotalIncome;
    [AccessedThroughProperty("Label408")]
    private Label _Label408;
    [AccessedThroughProperty("Label409")]
    private Label _Label409;
    [AccessedThroughProperty("sprAmtAccumulatedDetail")]
    private FarPoint.Win.Spread.FpSpread _sprAmtAccumulatedDetail;
    [AccessedThroughProperty("Label529")]
    private Label _Label529;
    [AccessedThroughProperty("Label537")]
    private Label _Label537;
    [AccessedThroughProperty("txtHousePropIncome")]
    private TextBox _txtHousePropIncome;
    [AccessedThroughProperty("TabPage10")]
    private TabPage _TabPage10;
    [AccessedThroughProperty("Label518")]
    private Label _Label518;
    [AccessedThroughProperty("Label517")]
    private Label _Label517;
    [AccessedThroughProperty("sprSchLNamePY")]
    private FarPoint.Win.Spread.FpSpread _sprSchLNamePY;
    [AccessedThroughProperty("sprSchLNamePY_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchLNamePY_Sheet1;
    [AccessedThroughProperty("Label519")]
    private Label _Label519;
    [AccessedThroughProperty("sprSchLAuthorName")]
    private FarPoint.Win.Spread.FpSpread _sprSchLAuthorName;
    [AccessedThroughProperty("sprSchLAuthorName_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchLAuthorName_Sheet1;
    [AccessedThroughProperty("sprSchLRelativesName")]
    private FarPoint.Win.Spread.FpSpread _sprSchLRelativesName;
    [AccessedThroughProperty("sprSchLRelativesName_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchLRelativesName_Sheet1;
    [AccessedThroughProperty("Label521")]
    private Label _Label521;
    [AccessedThroughProperty("sprSchLContribution")]
    private FarPoint.Win.Spread.FpSpread _sprSchLContribution;
    [AccessedThroughProperty("sprSchLContribution_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchLContribution_Sheet1;
    [AccessedThroughProperty("Label520")]
    private Label _Label520;
    [AccessedThroughProperty("TabPage11")]
    private TabPage _TabPage11;
    [AccessedThroughProperty("Label522")]
    private Label _Label522;
    [AccessedThroughProperty("sprSchLA")]
    private FarPoint.Win.Spread.FpSpread _sprSchLA;
    [AccessedThroughProperty("sprSchLA_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchLA_Sheet1;
    [AccessedThroughProperty("Label523")]
    private Label _Label523;
    [AccessedThroughProperty("sprSchET")]
    private FarPoint.Win.Spread.FpSpread _sprSchET;
    [AccessedThroughProperty("sprSchET_Sheet1")]
    private FarPoint.Win.Spread.SheetView _sprSchET_Sheet1;
    [AccessedThroughProperty("Label524")]
    private Label _Label524;
    [AccessedThroughProperty("Label525")]
    private Label _Label525;
    [AccessedThroughProperty("Label526")]
    private Label _Label526;
    [AccessedThroughProperty("Label527")]
    private Label _Label527;
    [AccessedThroughProperty("Label528")]
    private Label _Label528;
    [AccessedThroughProperty("Label530")]
    private Label _Label530;
    [AccessedThroughProperty("Label531")]
    private Label _Label531;
    [AccessedThroughProperty("Label532")]
    private Label _Label532;
    [AccessedThroughProperty("Label533")]
    private Label _Label533;
    [AccessedThroughProperty("Button2")]
    private Button _Button2;
    [AccessedThroughProperty("Label534")]
    private Label _Label534;
    [AccessedThroughProperty("FpSpread3")]
    private FarPoint.Win.Spread.FpSpread _FpSpread3;
    [AccessedThroughProperty("SheetView3")]
    private FarPoint.Win.Spread.SheetView _SheetView3;
    [AccessedThroughProperty("GroupBox3")]
    private GroupBox _GroupBox3;
    [AccessedThroughProperty("FpSpread4")]
    private FarPoint.Win.Spread.FpSpread _FpSpread4;
    [AccessedThroughProperty("SheetView4")]
    private FarPoint.Win.Spread.SheetView _SheetView4;
    [AccessedThroughProperty("TabPage9")]
    private TabPage _TabPage9;
    [AccessedThroughProperty("Label68")]
    private Label _Label68;
    [AccessedThroughProperty("ComboBox6")]
    private ComboBox _ComboBox6;
    [AccessedThroughProperty("Label76")]
    private Label _Label76;
    [AccessedThroughProperty("ComboBox7")]
    private ComboBox _ComboBox7;
    [AccessedThroughProperty("Label77")]
    private Label _Label77;
    [AccessedThroughProperty("Label78")]
    private Label _Label78;
    [AccessedThroughProperty("Label432")]
    private Label _Label432;
    [AccessedThroughProperty("Label433")]
    private Label _Label433;
    [AccessedThroughProperty("Label434")]
    private Label _Label434;
    [AccessedThroughProperty("Label435")]
    private Label _Label435;
    [AccessedThroughProperty("Label436")]
    private Label _Label436;
    [AccessedThroughProperty("Label437")]
    private Label _Label437;
    [AccessedThroughProperty("Label438")]
    private Label _Label438;
    [AccessedThroughProperty("Label439")]
    private Label _Label439;
    internal virtual TextBox txtTaxPayableOnTotalIncome
    {
      get
      {
        return this._txtTaxPayableOnTotalIncome;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler value1 = new EventHandler(this.txtTaxPayableOnTotalIncome_TextChanged);
        TextBox txtTaxPayableOnTotalIncome = this._txtTaxPayableOnTotalIncome;
        if (txtTaxPayableOnTotalIncome != null)
          txtTaxPayableOnTotalIncome.TextChanged -= value1;
        this._txtTaxPayableOnTotalIncome = value;
        TextBox txtTaxPayableOnTotalIncome1 = this._txtTaxPayableOnTotalIncome;
        if (txtTaxPayableOnTotalIncome1 == null)
          return;
        txtTaxPayableOnTotalIncome1.TextChanged += value1;
      }
    }

    internal virtual Label Label408
    {
      get
      {
        return this._Label408;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label408 = value;
      }
    }

    internal virtual Label Label409
    {
      get
      {
        return this._Label409;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label409 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprAmtAccumulatedDetail
    {
      get
      {
        return this._sprAmtAccumulatedDetail;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprAmtAccumulatedDetail_Advance);
        FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprAmtAccumulatedDetail_Change);
        MouseEventHandler value3 = new MouseEventHandler(this.sprAmtAccumulatedDetail_MouseDown);
        EventHandler value4 = new EventHandler(this.sprAmtAccumulatedDetail_Enter);
        EventHandler value5 = new EventHandler(this.sprAmtAccumulatedDetail_Leave);
        FarPoint.Win.Spread.FpSpread amtAccumulatedDetail = this._sprAmtAccumulatedDetail;
        if (amtAccumulatedDetail != null)
        {
          amtAccumulatedDetail.Advance -= value1;
          amtAccumulatedDetail.Change -= value2;
          amtAccumulatedDetail.MouseDown -= value3;
          amtAccumulatedDetail.Enter -= value4;
          amtAccumulatedDetail.Leave -= value5;
        }
        this._sprAmtAccumulatedDetail = value;
        FarPoint.Win.Spread.FpSpread amtAccumulatedDetail1 = this._sprAmtAccumulatedDetail;
        if (amtAccumulatedDetail1 == null)
          return;
        amtAccumulatedDetail1.Advance += value1;
        amtAccumulatedDetail1.Change += value2;
        amtAccumulatedDetail1.MouseDown += value3;
        amtAccumulatedDetail1.Enter += value4;
        amtAccumulatedDetail1.Leave += value5;
      }
    }

    internal virtual Label Label529
    {
      get
      {
        return this._Label529;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label529 = value;
      }
    }

    internal virtual Label Label537
    {
      get
      {
        return this._Label537;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label537 = value;
      }
    }

    internal virtual TextBox txtHousePropIncome
    {
      get
      {
        return this._txtHousePropIncome;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler value1 = new EventHandler(this.txtHousePropIncome_TextChanged);
        TextBox txtHousePropIncome = this._txtHousePropIncome;
        if (txtHousePropIncome != null)
          txtHousePropIncome.TextChanged -= value1;
        this._txtHousePropIncome = value;
        TextBox txtHousePropIncome1 = this._txtHousePropIncome;
        if (txtHousePropIncome1 == null)
          return;
        txtHousePropIncome1.TextChanged += value1;
      }
    }

    internal virtual TabPage TabPage10
    {
      get
      {
        return this._TabPage10;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._TabPage10 = value;
      }
    }

    internal virtual Label Label518
    {
      get
      {
        return this._Label518;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label518 = value;
      }
    }

    internal virtual Label Label517
    {
      get
      {
        return this._Label517;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label517 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchLNamePY
    {
      get
      {
        return this._sprSchLNamePY;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLNamePY_Advance);
        MouseEventHandler value2 = new MouseEventHandler(this.sprSchLNamePY_MouseDown);
        EventHandler value3 = new EventHandler(this.sprSchLNamePY_Enter);
        EventHandler value4 = new EventHandler(this.sprSchLNamePY_Leave);
        FarPoint.Win.Spread.FpSpread sprSchLnamePY = this._sprSchLNamePY;
        if (sprSchLnamePY != null)
        {
          sprSchLnamePY.Advance -= value1;
          sprSchLnamePY.MouseDown -= value2;
          sprSchLnamePY.Enter -= value3;
          sprSchLnamePY.Leave -= value4;
        }
        this._sprSchLNamePY = value;
        FarPoint.Win.Spread.FpSpread sprSchLnamePY1 = this._sprSchLNamePY;
        if (sprSchLnamePY1 == null)
          return;
        sprSchLnamePY1.Advance += value1;
        sprSchLnamePY1.MouseDown += value2;
        sprSchLnamePY1.Enter += value3;
        sprSchLnamePY1.Leave += value4;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchLNamePY_Sheet1
    {
      get
      {
        return this._sprSchLNamePY_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLNamePY_Sheet1 = value;
      }
    }

    internal virtual Label Label519
    {
      get
      {
        return this._Label519;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label519 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchLAuthorName
    {
      get
      {
        return this._sprSchLAuthorName;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLAuthorName_Advance);
        MouseEventHandler value2 = new MouseEventHandler(this.sprSchLAuthorName_MouseDown);
        EventHandler value3 = new EventHandler(this.sprSchLAuthorName_Enter);
        EventHandler value4 = new EventHandler(this.sprSchLAuthorName_Leave);
        FarPoint.Win.Spread.FpSpread sprSchLauthorName = this._sprSchLAuthorName;
        if (sprSchLauthorName != null)
        {
          sprSchLauthorName.Advance -= value1;
          sprSchLauthorName.MouseDown -= value2;
          sprSchLauthorName.Enter -= value3;
          sprSchLauthorName.Leave -= value4;
        }
        this._sprSchLAuthorName = value;
        FarPoint.Win.Spread.FpSpread sprSchLauthorName1 = this._sprSchLAuthorName;
        if (sprSchLauthorName1 == null)
          return;
        sprSchLauthorName1.Advance += value1;
        sprSchLauthorName1.MouseDown += value2;
        sprSchLauthorName1.Enter += value3;
        sprSchLauthorName1.Leave += value4;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchLAuthorName_Sheet1
    {
      get
      {
        return this._sprSchLAuthorName_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLAuthorName_Sheet1 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchLRelativesName
    {
      get
      {
        return this._sprSchLRelativesName;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLRelativesName_Advance);
        MouseEventHandler value2 = new MouseEventHandler(this.sprSchLRelativesName_MouseDown);
        EventHandler value3 = new EventHandler(this.sprSchLRelativesName_Enter);
        EventHandler value4 = new EventHandler(this.sprSchLRelativesName_Leave);
        FarPoint.Win.Spread.FpSpread sprSchLrelativesName = this._sprSchLRelativesName;
        if (sprSchLrelativesName != null)
        {
          sprSchLrelativesName.Advance -= value1;
          sprSchLrelativesName.MouseDown -= value2;
          sprSchLrelativesName.Enter -= value3;
          sprSchLrelativesName.Leave -= value4;
        }
        this._sprSchLRelativesName = value;
        FarPoint.Win.Spread.FpSpread sprSchLrelativesName1 = this._sprSchLRelativesName;
        if (sprSchLrelativesName1 == null)
          return;
        sprSchLrelativesName1.Advance += value1;
        sprSchLrelativesName1.MouseDown += value2;
        sprSchLrelativesName1.Enter += value3;
        sprSchLrelativesName1.Leave += value4;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchLRelativesName_Sheet1
    {
      get
      {
        return this._sprSchLRelativesName_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLRelativesName_Sheet1 = value;
      }
    }

    internal virtual Label Label521
    {
      get
      {
        return this._Label521;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label521 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchLContribution
    {
      get
      {
        return this._sprSchLContribution;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLContribution_Advance);
        MouseEventHandler value2 = new MouseEventHandler(this.sprSchLContribution_MouseDown);
        EventHandler value3 = new EventHandler(this.sprSchLContribution_Enter);
        EventHandler value4 = new EventHandler(this.sprSchLContribution_Leave);
        FarPoint.Win.Spread.FpSpread sprSchLcontribution = this._sprSchLContribution;
        if (sprSchLcontribution != null)
        {
          sprSchLcontribution.Advance -= value1;
          sprSchLcontribution.MouseDown -= value2;
          sprSchLcontribution.Enter -= value3;
          sprSchLcontribution.Leave -= value4;
        }
        this._sprSchLContribution = value;
        FarPoint.Win.Spread.FpSpread sprSchLcontribution1 = this._sprSchLContribution;
        if (sprSchLcontribution1 == null)
          return;
        sprSchLcontribution1.Advance += value1;
        sprSchLcontribution1.MouseDown += value2;
        sprSchLcontribution1.Enter += value3;
        sprSchLcontribution1.Leave += value4;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchLContribution_Sheet1
    {
      get
      {
        return this._sprSchLContribution_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLContribution_Sheet1 = value;
      }
    }

    internal virtual Label Label520
    {
      get
      {
        return this._Label520;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label520 = value;
      }
    }

    internal virtual TabPage TabPage11
    {
      get
      {
        return this._TabPage11;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._TabPage11 = value;
      }
    }

    internal virtual Label Label522
    {
      get
      {
        return this._Label522;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label522 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchLA
    {
      get
      {
        return this._sprSchLA;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLA = value;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchLA_Sheet1
    {
      get
      {
        return this._sprSchLA_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchLA_Sheet1 = value;
      }
    }

    internal virtual Label Label523
    {
      get
      {
        return this._Label523;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label523 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchET
    {
      get
      {
        return this._sprSchET;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSchET_Change);
        FarPoint.Win.Spread.FpSpread sprSchEt = this._sprSchET;
        if (sprSchEt != null)
          sprSchEt.Change -= value1;
        this._sprSchET = value;
        FarPoint.Win.Spread.FpSpread sprSchEt1 = this._sprSchET;
        if (sprSchEt1 == null)
          return;
        sprSchEt1.Change += value1;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSchET_Sheet1
    {
      get
      {
        return this._sprSchET_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._sprSchET_Sheet1 = value;
      }
    }

    internal virtual Label Label524
    {
      get
      {
        return this._Label524;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label524 = value;
      }
    }

    internal virtual Label Label525
    {
      get
      {
        return this._Label525;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label525 = value;
      }
    }

    internal virtual Label Label526
    {
      get
      {
        return this._Label526;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label526 = value;
      }
    }

    internal virtual Label Label527
    {
      get
      {
        return this._Label527;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label527 = value;
      }
    }

    internal virtual Label Label528
    {
      get
      {
        return this._Label528;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label528 = value;
      }
    }

    internal virtual Label Label530
    {
      get
      {
        return this._Label530;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label530 = value;
      }
    }

    internal virtual Label Label531
    {
      get
      {
        return this._Label531;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label531 = value;
      }
    }

    internal virtual Label Label532
    {
      get
      {
        return this._Label532;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label532 = value;
      }
    }

    internal virtual Label Label533
    {
      get
      {
        return this._Label533;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label533 = value;
      }
    }

    internal virtual Button Button2
    {
      get
      {
        return this._Button2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Button2 = value;
      }
    }

    internal virtual Label Label534
    {
      get
      {
        return this._Label534;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label534 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread FpSpread3
    {
      get
      {
        return this._FpSpread3;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._FpSpread3 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView SheetView3
    {
      get
      {
        return this._SheetView3;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._SheetView3 = value;
      }
    }

    internal virtual GroupBox GroupBox3
    {
      get
      {
        return this._GroupBox3;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._GroupBox3 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.FpSpread FpSpread4
    {
      get
      {
        return this._FpSpread4;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._FpSpread4 = value;
      }
    }

    internal virtual FarPoint.Win.Spread.SheetView SheetView4
    {
      get
      {
        return this._SheetView4;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._SheetView4 = value;
      }
    }

    internal virtual TabPage TabPage9
    {
      get
      {
        return this._TabPage9;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._TabPage9 = value;
      }
    }

    internal virtual Label Label68
    {
      get
      {
        return this._Label68;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label68 = value;
      }
    }

    internal virtual ComboBox ComboBox6
    {
      get
      {
        return this._ComboBox6;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._ComboBox6 = value;
      }
    }

    internal virtual Label Label76
    {
      get
      {
        return this._Label76;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label76 = value;
      }
    }

    internal virtual ComboBox ComboBox7
    {
      get
      {
        return this._ComboBox7;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._ComboBox7 = value;
      }
    }

    internal virtual Label Label77
    {
      get
      {
        return this._Label77;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label77 = value;
      }
    }

    internal virtual Label Label78
    {
      get
      {
        return this._Label78;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label78 = value;
      }
    }

    internal virtual Label Label432
    {
      get
      {
        return this._Label432;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label432 = value;
      }
    }

    internal virtual Label Label433
    {
      get
      {
        return this._Label433;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label433 = value;
      }
    }

    internal virtual Label Label434
    {
      get
      {
        return this._Label434;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label434 = value;
      }
    }

    internal virtual Label Label435
    {
      get
      {
        return this._Label435;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label435 = value;
      }
    }

    internal virtual Label Label436
    {
      get
      {
        return this._Label436;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label436 = value;
      }
    }

    internal virtual Label Label437
    {
      get
      {
        return this._Label437;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label437 = value;
      }
    }

    internal virtual Label Label438
    {
      get
      {
        return this._Label438;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label438 = value;
      }
    }

    internal virtual Label Label439
    {
      get
      {
        return this._Label439;
      }
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        this._Label439 = value;
      }
    }
  }
}
