namespace ElveTra
{
  using Microsoft.VisualBasic.CompilerServices;
  using System;
  using System.Windows.Forms;
  using FarPoint.Win.Spread;

  public partial class frmITR3_24 : System.Windows.Forms.Form
  {
    internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
    {
      get {
        return this._txtOtherExemptIncome;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtOtherExemptIncome_TextChanged);
        TextBox textBox = this._txtOtherExemptIncome;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtOtherExemptIncome = value;
        textBox = this._txtOtherExemptIncome;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual FarPoint.Win.Spread.FpSpread sprMinorIncome
    {
      get {
        return this._sprMinorIncome;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        AdvanceEventHandler handler = new AdvanceEventHandler(this.sprMinorIncome_Advance);
        MouseEventHandler handler2 = new MouseEventHandler(this.sprMinorIncome_MouseDown);
        FpSpread spread = this._sprMinorIncome;
        if (spread != null)
        {
          spread.Advance -= handler;
          ((Control)spread).MouseDown -= handler2;
        }
        this._sprMinorIncome = value;
        spread = this._sprMinorIncome;
        if (spread != null)
        {
          spread.Advance += handler;
          ((Control)spread).MouseDown += handler2;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
    {
      get {
        return this._txtInterestExmptIncome;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtOtherExemptIncome_TextChanged);
        TextBox textBox = this._txtInterestExmptIncome;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtInterestExmptIncome = value;
        textBox = this._txtInterestExmptIncome;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtTotalTCS
    {
      get {
        return this._txtTotalTCS;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtTotalTCS_TextChanged);
        TextBox textBox = this._txtTotalTCS;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtTotalTCS = value;
        textBox = this._txtTotalTCS;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtTDS16A
    {
      get {
        return this._txtTDS16A;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtTotalTDS16_TextChanged);
        TextBox textBox = this._txtTDS16A;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtTDS16A = value;
        textBox = this._txtTDS16A;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
    {
      get {
        return this._sprTDS16A;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        AdvanceEventHandler handler = new AdvanceEventHandler(this.sprTDS16A_Advance);
        MouseEventHandler handler2 = new MouseEventHandler(this.sprTDS16A_MouseDown);
        EventHandler handler3 = new EventHandler(this.sprTDS16A_Enter);
        EventHandler handler4 = new EventHandler(this.sprTDS16A_Leave);
        EditorNotifyEventHandler handler5 = new EditorNotifyEventHandler(this.sprTDS16A_ComboCloseUp);
        ChangeEventHandler handler6 = new ChangeEventHandler(this.sprTDS16A_Change);
        FpSpread spread = this._sprTDS16A;
        if (spread != null)
        {
          spread.Advance -= handler;
          ((Control)spread).MouseDown -= handler2;
          ((Control)spread).Enter -= handler3;
          ((Control)spread).Leave -= handler4;
          spread.ComboCloseUp -= handler5;
          spread.Change -= handler6;
        }

        this._sprTDS16A = value;
        spread = this._sprTDS16A;
        if (spread != null)
        {
          spread.Advance += handler;
          ((Control)spread).MouseDown += handler2;
          ((Control)spread).Enter += handler3;
          ((Control)spread).Leave += handler4;
          spread.ComboCloseUp += handler5;
          spread.Change += handler6;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtTotalTDS16
    {
      get {
        return this._txtTotalTDS16;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtTotalTDS16_TextChanged);
        TextBox textBox = this._txtTotalTDS16;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtTotalTDS16 = value;
        textBox = this._txtTotalTDS16;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
    {
      get {
        return this._sprTDS16;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        AdvanceEventHandler handler = new AdvanceEventHandler(this.sprTDS16_Advance);
        MouseEventHandler handler2 = new MouseEventHandler(this.sprTDS16_MouseDown);
        ChangeEventHandler handler3 = new ChangeEventHandler(this.sprTDS16_Change);
        FpSpread spread = this._sprTDS16;
        if (spread != null)
        {
          spread.Advance -= handler;
          ((Control)spread).MouseDown -= handler2;
          spread.Change -= handler3;
        }

        this._sprTDS16 = value;
        spread = this._sprTDS16;
        if (spread != null)
        {
          spread.Advance += handler;
          ((Control)spread).MouseDown += handler2;
          spread.Change += handler3;
        }
      }
    }
    internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
    {
      get {
        return this._sprAdvanceTax;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        ChangeEventHandler handler = new ChangeEventHandler(this.sprAdvanceTax_Change);
        AdvanceEventHandler handler2 = new AdvanceEventHandler(this.sprAdvanceTax_Advance);
        MouseEventHandler handler3 = new MouseEventHandler(this.sprAdvanceTax_MouseDown);
        FpSpread spread = this._sprAdvanceTax;
        if (spread != null)
        {
          spread.Change -= handler;
          spread.Advance -= handler2;
          ((Control)spread).MouseDown -= handler3;
        }

        this._sprAdvanceTax = value;
        spread = this._sprAdvanceTax;
        if (spread != null)
        {
          spread.Change += handler;
          spread.Advance += handler2;
          ((Control)spread).MouseDown += handler3;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
    {
      get {
        return this._txtTotIncDTANotAppl;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtTotIncDTANotAppl_TextChanged);
        TextBox textBox = this._txtTotIncDTANotAppl;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtTotIncDTANotAppl = value;
        textBox = this._txtTotIncDTANotAppl;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
    {
      get {
        return this._txtTotIncDTAAppl;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        EventHandler handler = new EventHandler(this.txtTotIncDTAAppl_TextChanged);
        TextBox textBox = this._txtTotIncDTAAppl;
        if (textBox != null)
        {
          textBox.TextChanged -= handler;
        }

        this._txtTotIncDTAAppl = value;
        textBox = this._txtTotIncDTAAppl;
        if (textBox != null)
        {
          textBox.TextChanged += handler;
        }
      }
    }
    internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
    {
      get {
        return this._sprITR2SchdTR;
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      set {
        ChangeEventHandler handler = new ChangeEventHandler(this.sprITR2SchdTR_Change);
        AdvanceEventHandler handler2 = new AdvanceEventHandler(this.sprITR2SchdTR_Advance);
        EditorNotifyEventHandler handler3 = new EditorNotifyEventHandler(this.sprITR2SchdTR_ComboCloseUp);
        KeyEventHandler handler4 = new KeyEventHandler(this.sprITR2SchdTR_KeyDown);
        KeyEventHandler handler5 = new KeyEventHandler(this.sprITR2SchdTR_KeyUp);
        MouseEventHandler handler6 = new MouseEventHandler(this.sprITR2SchdTR_MouseDown);
        FpSpread spread = this._sprITR2SchdTR;
        if (spread != null)
        {
          spread.Change -= handler;
          spread.Advance -= handler2;
          spread.ComboCloseUp -= handler3;
          ((Control)spread).KeyDown -= handler4;
          ((Control)spread).KeyUp -= handler5;
          ((Control)spread).MouseDown -= handler6;
        }

        this._sprITR2SchdTR = value;
        spread = this._sprITR2SchdTR;
        if (spread != null)
        {
          spread.Change += handler;
          spread.Advance += handler2;
          spread.ComboCloseUp += handler3;
          ((Control)spread).KeyDown += handler4;
          ((Control)spread).KeyUp += handler5;
          ((Control)spread).MouseDown += handler6;
        }
      }
    }
  }
}
