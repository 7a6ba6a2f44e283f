namespace ElveTra
{
    public partial class frmITR3_24 : global::System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtCity_TextChanged);
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= textChangedHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += textChangedHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= textChangedHandler;
                }

                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += textChangedHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtLifeIsur56xiii
        {
            get
            {
                return _txtLifeIsur56xiii;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged -= textChangedHandler;
                }

                _txtLifeIsur56xiii = value;
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged += textChangedHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtBussTrust56xii
        {
            get
            {
                return _txtBussTrust56xii;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged -= textChangedHandler;
                }

                _txtBussTrust56xii = value;
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged += textChangedHandler;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler enterHandler = new global::System.EventHandler(spr80U_Enter);
                global::System.EventHandler leaveHandler = new global::System.EventHandler(spr80U_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(spr80U_MouseDown);
                if (_spr80U != null)
                {
                    _spr80U.Enter -= enterHandler;
                    _spr80U.Leave -= leaveHandler;
                    _spr80U.MouseDown -= mouseDownHandler;
                }

                _spr80U = value;
                if (_spr80U != null)
                {
                    _spr80U.Enter += enterHandler;
                    _spr80U.Leave += leaveHandler;
                    _spr80U.MouseDown += mouseDownHandler;
                }
            }
        }
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler enterHandler = new global::System.EventHandler(spr80DD_Enter);
                global::System.EventHandler leaveHandler = new global::System.EventHandler(spr80DD_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(spr80DD_MouseDown);
                if (_spr80DD != null)
                {
                    _spr80DD.Enter -= enterHandler;
                    _spr80DD.Leave -= leaveHandler;
                    _spr80DD.MouseDown -= mouseDownHandler;
                }

                _spr80DD = value;
                if (_spr80DD != null)
                {
                    _spr80DD.Enter += enterHandler;
                    _spr80DD.Leave += leaveHandler;
                    _spr80DD.MouseDown += mouseDownHandler;
                }
            }
        }
    }
}
