using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR5_25 : Form
  {
    internal virtual FpSpread sprSetoffBfLosses
    {
      get
      {
        return this._sprSetoffBfLosses;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSetoffBfLosses_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSetoffBfLosses_MouseDown);
        FpSpread sprSetoffBfLosses = this._sprSetoffBfLosses;
        if (sprSetoffBfLosses != null)
        {
          sprSetoffBfLosses.Change -= changeEventHandler;
          sprSetoffBfLosses.MouseDown -= mouseEventHandler;
        }
        this._sprSetoffBfLosses = value;
        sprSetoffBfLosses = this._sprSetoffBfLosses;
        if (sprSetoffBfLosses == null)
          return;
        sprSetoffBfLosses.Change += changeEventHandler;
        sprSetoffBfLosses.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprSetoffBfLosses_Sheet1
    {
      get
      {
        return this._sprSetoffBfLosses_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprSetoffBfLosses_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprSch10AA
    {
      get
      {
        return this._sprSch10AA;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprSch10AA_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSch10AA_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSch10AA_MouseDown);
        FpSpread sprSch10Aa = this._sprSch10AA;
        if (sprSch10Aa != null)
        {
          sprSch10Aa.Advance -= advanceEventHandler;
          sprSch10Aa.Change -= changeEventHandler;
          sprSch10Aa.MouseDown -= mouseEventHandler;
        }
        this._sprSch10AA = value;
        sprSch10Aa = this._sprSch10AA;
        if (sprSch10Aa == null)
          return;
        sprSch10Aa.Advance += advanceEventHandler;
        sprSch10Aa.Change += changeEventHandler;
        sprSch10Aa.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprSch10AA_Sheet1
    {
      get
      {
        return this._sprSch10AA_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprSch10AA_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprSchUD
    {
      get
      {
        return this._sprSchUD;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprSchUD_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSchUD_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSchUD_MouseDown);
        FpSpread sprSchUd = this._sprSchUD;
        if (sprSchUd != null)
        {
          sprSchUd.Advance -= advanceEventHandler;
          sprSchUd.Change -= changeEventHandler;
          sprSchUd.MouseDown -= mouseEventHandler;
        }
        this._sprSchUD = value;
        sprSchUd = this._sprSchUD;
        if (sprSchUd == null)
          return;
        sprSchUd.Advance += advanceEventHandler;
        sprSchUd.Change += changeEventHandler;
        sprSchUd.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprSchUD_Sheet1
    {
      get
      {
        return this._sprSchUD_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprSchUD_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprBfCfLosses
    {
      get
      {
        return this._sprBfCfLosses;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprBfCfLosses_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprBfCfLosses_MouseDown);
        FpSpread sprBfCfLosses = this._sprBfCfLosses;
        if (sprBfCfLosses != null)
        {
          sprBfCfLosses.Change -= changeEventHandler;
          sprBfCfLosses.MouseDown -= mouseEventHandler;
        }
        this._sprBfCfLosses = value;
        sprBfCfLosses = this._sprBfCfLosses;
        if (sprBfCfLosses == null)
          return;
        sprBfCfLosses.Change += changeEventHandler;
        sprBfCfLosses.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprBfCfLosses_Sheet1
    {
      get
      {
        return this._sprBfCfLosses_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprBfCfLosses_Sheet1 = value;
      }
    }

    internal virtual FpSpread spr80GA
    {
      get
      {
        return this._spr80GA;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.spr80GA_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.spr80GA_EditChange);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.spr80GA_Advance);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.spr80GA_MouseDown);
        FpSpread spr80Ga = this._spr80GA;
        if (spr80Ga != null)
        {
          spr80Ga.Change -= changeEventHandler;
          spr80Ga.EditChange -= notifyEventHandler;
          spr80Ga.Advance -= advanceEventHandler;
          spr80Ga.MouseDown -= mouseEventHandler;
        }
        this._spr80GA = value;
        spr80Ga = this._spr80GA;
        if (spr80Ga == null)
          return;
        spr80Ga.Change += changeEventHandler;
        spr80Ga.EditChange += notifyEventHandler;
        spr80Ga.Advance += advanceEventHandler;
        spr80Ga.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView spr80GA_Sheet1
    {
      get
      {
        return this._spr80GA_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._spr80GA_Sheet1 = value;
      }
    }

    internal virtual FpSpread spr80GD
    {
      get
      {
        return this._spr80GD;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.spr80GD_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.spr80GD_EditChange);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.spr80GD_Advance);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.spr80GD_MouseDown);
        FpSpread spr80Gd = this._spr80GD;
        if (spr80Gd != null)
        {
          spr80Gd.Change -= changeEventHandler;
          spr80Gd.EditChange -= notifyEventHandler;
          spr80Gd.Advance -= advanceEventHandler;
          spr80Gd.MouseDown -= mouseEventHandler;
        }
        this._spr80GD = value;
        spr80Gd = this._spr80GD;
        if (spr80Gd == null)
          return;
        spr80Gd.Change += changeEventHandler;
        spr80Gd.EditChange += notifyEventHandler;
        spr80Gd.Advance += advanceEventHandler;
        spr80Gd.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView spr80GD_Sheet1
    {
      get
      {
        return this._spr80GD_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._spr80GD_Sheet1 = value;
      }
    }

    internal virtual FpSpread spr80GC
    {
      get
      {
        return this._spr80GC;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.spr80GC_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.spr80GC_EditChange);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.spr80GC_Advance);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.spr80GC_MouseDown);
        FpSpread spr80Gc = this._spr80GC;
        if (spr80Gc != null)
        {
          spr80Gc.Change -= changeEventHandler;
          spr80Gc.EditChange -= notifyEventHandler;
          spr80Gc.Advance -= advanceEventHandler;
          spr80Gc.MouseDown -= mouseEventHandler;
        }
        this._spr80GC = value;
        spr80Gc = this._spr80GC;
        if (spr80Gc == null)
          return;
        spr80Gc.Change += changeEventHandler;
        spr80Gc.EditChange += notifyEventHandler;
        spr80Gc.Advance += advanceEventHandler;
        spr80Gc.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView spr80GC_Sheet1
    {
      get
      {
        return this._spr80GC_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._spr80GC_Sheet1 = value;
      }
    }

    internal virtual FpSpread spr80GB
    {
      get
      {
        return this._spr80GB;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.spr80GB_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.spr80GB_EditChange);
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.spr80GB_Advance);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.spr80GB_MouseDown);
        FpSpread spr80Gb = this._spr80GB;
        if (spr80Gb != null)
        {
          spr80Gb.Change -= changeEventHandler;
          spr80Gb.EditChange -= notifyEventHandler;
          spr80Gb.Advance -= advanceEventHandler;
          spr80Gb.MouseDown -= mouseEventHandler;
        }
        this._spr80GB = value;
        spr80Gb = this._spr80GB;
        if (spr80Gb == null)
          return;
        spr80Gb.Change += changeEventHandler;
        spr80Gb.EditChange += notifyEventHandler;
        spr80Gb.Advance += advanceEventHandler;
        spr80Gb.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView spr80GB_Sheet1
    {
      get
      {
        return this._spr80GB_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._spr80GB_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprSchAMTC
    {
      get
      {
        return this._sprSchAMTC;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprSchAMTC_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprSchAMTC_MouseDown);
        FpSpread sprSchAmtc = this._sprSchAMTC;
        if (sprSchAmtc != null)
        {
          sprSchAmtc.Change -= changeEventHandler;
          sprSchAmtc.MouseDown -= mouseEventHandler;
        }
        this._sprSchAMTC = value;
        sprSchAmtc = this._sprSchAMTC;
        if (sprSchAmtc == null)
          return;
        sprSchAmtc.Change += changeEventHandler;
        sprSchAmtc.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprSchAMTC_Sheet1
    {
      get
      {
        return this._sprSchAMTC_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprSchAMTC_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprTCS
    {
      get
      {
        return this._sprTCS;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprTCS_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprTCS_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprTCS_MouseDown);
        EditorNotifyEventHandler notifyEventHandler1 = new EditorNotifyEventHandler(this.sprTCS_EditChange);
        EventHandler eventHandler1 = new EventHandler(this.sprTCS_Enter);
        EventHandler eventHandler2 = new EventHandler(this.sprTCS_Leave);
        EditorNotifyEventHandler notifyEventHandler2 = new EditorNotifyEventHandler(this.sprTCS_ComboCloseUp);
        FpSpread sprTcs = this._sprTCS;
        if (sprTcs != null)
        {
          sprTcs.Advance -= advanceEventHandler;
          sprTcs.Change -= changeEventHandler;
          sprTcs.MouseDown -= mouseEventHandler;
          sprTcs.EditChange -= notifyEventHandler1;
          sprTcs.Enter -= eventHandler1;
          sprTcs.Leave -= eventHandler2;
          sprTcs.ComboCloseUp -= notifyEventHandler2;
        }
        this._sprTCS = value;
        sprTcs = this._sprTCS;
        if (sprTcs == null)
          return;
        sprTcs.Advance += advanceEventHandler;
        sprTcs.Change += changeEventHandler;
        sprTcs.MouseDown += mouseEventHandler;
        sprTcs.EditChange += notifyEventHandler1;
        sprTcs.Enter += eventHandler1;
        sprTcs.Leave += eventHandler2;
        sprTcs.ComboCloseUp += notifyEventHandler2;
      }
    }

    internal virtual SheetView sprTCS_Sheet1
    {
      get
      {
        return this._sprTCS_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprTCS_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprTDS16A
    {
      get
      {
        return this._sprTDS16A;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprTDS16A_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprTDS16A_Change);
        EventHandler eventHandler1 = new EventHandler(this.sprTDS16A_Enter);
        EventHandler eventHandler2 = new EventHandler(this.sprTDS16A_Leave);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprTDS16A_MouseDown);
        EditorNotifyEventHandler notifyEventHandler1 = new EditorNotifyEventHandler(this.sprTDS16A_EditChange);
        EditorNotifyEventHandler notifyEventHandler2 = new EditorNotifyEventHandler(this.sprTDS16A_ComboCloseUp);
        FpSpread sprTds16A = this._sprTDS16A;
        if (sprTds16A != null)
        {
          sprTds16A.Advance -= advanceEventHandler;
          sprTds16A.Change -= changeEventHandler;
          sprTds16A.Enter -= eventHandler1;
          sprTds16A.Leave -= eventHandler2;
          sprTds16A.MouseDown -= mouseEventHandler;
          sprTds16A.EditChange -= notifyEventHandler1;
          sprTds16A.ComboCloseUp -= notifyEventHandler2;
        }
        this._sprTDS16A = value;
        sprTds16A = this._sprTDS16A;
        if (sprTds16A == null)
          return;
        sprTds16A.Advance += advanceEventHandler;
        sprTds16A.Change += changeEventHandler;
        sprTds16A.Enter += eventHandler1;
        sprTds16A.Leave += eventHandler2;
        sprTds16A.MouseDown += mouseEventHandler;
        sprTds16A.EditChange += notifyEventHandler1;
        sprTds16A.ComboCloseUp += notifyEventHandler2;
      }
    }

    internal virtual SheetView sprTDS16A_Sheet1
    {
      get
      {
        return this._sprTDS16A_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprTDS16A_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprAdvanceTax
    {
      get
      {
        return this._sprAdvanceTax;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprAdvanceTax_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprAdvanceTax_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprAdvanceTax_MouseDown);
        FpSpread sprAdvanceTax = this._sprAdvanceTax;
        if (sprAdvanceTax != null)
        {
          sprAdvanceTax.Advance -= advanceEventHandler;
          sprAdvanceTax.Change -= changeEventHandler;
          sprAdvanceTax.MouseDown -= mouseEventHandler;
        }
        this._sprAdvanceTax = value;
        sprAdvanceTax = this._sprAdvanceTax;
        if (sprAdvanceTax == null)
          return;
        sprAdvanceTax.Advance += advanceEventHandler;
        sprAdvanceTax.Change += changeEventHandler;
        sprAdvanceTax.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprAdvanceTax_Sheet1
    {
      get
      {
        return this._sprAdvanceTax_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprAdvanceTax_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprITR2SchdFSI
    {
      get
      {
        return this._sprITR2SchdFSI;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprITR2SchdFSI_Advance);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprITR2SchdFSI_ComboCloseUp);
        KeyEventHandler keyEventHandler1 = new KeyEventHandler(this.sprITR2SchdFSI_KeyDown);
        KeyEventHandler keyEventHandler2 = new KeyEventHandler(this.sprITR2SchdFSI_KeyUp);
        MouseEventHandler mouseEventHandler1 = new MouseEventHandler(this.sprITR2SchdFSI_MouseDown);
        MouseEventHandler mouseEventHandler2 = new MouseEventHandler(this.sprITR2SchdFSI_MouseMove);
        EditorNotifyEventHandler notifyEventHandler1 = new EditorNotifyEventHandler(this.sprITR2SchdFSI_EditChange);
        FpSpread prItr2SchdFsi = this._sprITR2SchdFSI;
        if (prItr2SchdFsi != null)
        {
          prItr2SchdFsi.Advance -= advanceEventHandler;
          prItr2SchdFsi.ComboCloseUp -= notifyEventHandler;
          prItr2SchdFsi.KeyDown -= keyEventHandler1;
          prItr2SchdFsi.KeyUp -= keyEventHandler2;
          prItr2SchdFsi.MouseDown -= mouseEventHandler1;
          prItr2SchdFsi.MouseMove -= mouseEventHandler2;
          prItr2SchdFsi.EditChange -= notifyEventHandler1;
        }
        this._sprITR2SchdFSI = value;
        prItr2SchdFsi = this._sprITR2SchdFSI;
        if (prItr2SchdFsi == null)
          return;
        prItr2SchdFsi.Advance += advanceEventHandler;
        prItr2SchdFsi.ComboCloseUp += notifyEventHandler;
        prItr2SchdFsi.KeyDown += keyEventHandler1;
        prItr2SchdFsi.KeyUp += keyEventHandler2;
        prItr2SchdFsi.MouseDown += mouseEventHandler1;
        prItr2SchdFsi.MouseMove += mouseEventHandler2;
        prItr2SchdFsi.EditChange += notifyEventHandler1;
      }
    }

    internal virtual SheetView sprITR2SchdFSI_Sheet1
    {
      get
      {
        return this._sprITR2SchdFSI_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprITR2SchdFSI_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprITR2SchdTR
    {
      get
      {
        return this._sprITR2SchdTR;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprITR2SchdTR_Advance);
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprITR2SchdTR_Change);
        EditorNotifyEventHandler notifyEventHandler = new EditorNotifyEventHandler(this.sprITR2SchdTR_ComboCloseUp);
        KeyEventHandler keyEventHandler1 = new KeyEventHandler(this.sprITR2SchdTR_KeyDown);
        KeyEventHandler keyEventHandler2 = new KeyEventHandler(this.sprITR2SchdTR_KeyUp);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprITR2SchdTR_MouseDown);
        FpSpread prItr2SchdTr = this._sprITR2SchdTR;
        if (prItr2SchdTr != null)
        {
          prItr2SchdTr.Advance -= advanceEventHandler;
          prItr2SchdTr.Change -= changeEventHandler;
          prItr2SchdTr.ComboCloseUp -= notifyEventHandler;
          prItr2SchdTr.KeyDown -= keyEventHandler1;
          prItr2SchdTr.KeyUp -= keyEventHandler2;
          prItr2SchdTr.MouseDown -= mouseEventHandler;
        }
        this._sprITR2SchdTR = value;
        prItr2SchdTr = this._sprITR2SchdTR;
        if (prItr2SchdTr == null)
          return;
        prItr2SchdTr.Advance += advanceEventHandler;
        prItr2SchdTr.Change += changeEventHandler;
        prItr2SchdTr.ComboCloseUp += notifyEventHandler;
        prItr2SchdTr.KeyDown += keyEventHandler1;
        prItr2SchdTr.KeyUp += keyEventHandler2;
        prItr2SchdTr.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprITR2SchdTR_Sheet1
    {
      get
      {
        return this._sprITR2SchdTR_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprITR2SchdTR_Sheet1 = value;
      }
    }

    internal virtual FpSpread sprCurrYearSetoff
    {
      get
      {
        return this._sprCurrYearSetoff;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCurrYearSetoff_Change);
        MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprCurrYearSetoff_MouseDown);
        FpSpread sprCurrYearSetoff = this._sprCurrYearSetoff;
        if (sprCurrYearSetoff != null)
        {
          sprCurrYearSetoff.Change -= changeEventHandler;
          sprCurrYearSetoff.MouseDown -= mouseEventHandler;
        }
        this._sprCurrYearSetoff = value;
        sprCurrYearSetoff = this._sprCurrYearSetoff;
        if (sprCurrYearSetoff == null)
          return;
        sprCurrYearSetoff.Change += changeEventHandler;
        sprCurrYearSetoff.MouseDown += mouseEventHandler;
      }
    }

    internal virtual SheetView sprCurrYearSetoff_Sheet1
    {
      get
      {
        return this._sprCurrYearSetoff_Sheet1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._sprCurrYearSetoff_Sheet1 = value;
      }
    }

    internal virtual Label Label140
    {
      get
      {
        return this._Label140;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._Label140 = value;
      }
    }

    internal virtual Label Label128
    {
      get
      {
        return this._Label128;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._Label128 = value;
      }
    }

    internal virtual Label Label208
    {
      get
      {
        return this._Label208;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._Label208 = value;
      }
    }
  }
}
