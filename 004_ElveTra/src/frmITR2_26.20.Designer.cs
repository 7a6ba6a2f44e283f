using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR2_26 : Form
    {
        private TextBox _txtTotalDeduction;
        private TextBox _txtTotalDeductionAllowable;
        private TextBox _txt80CCD1BAllowable;
        private TextBox _txt80CCD1BAmt;
        private TextBox _txt80CCD1EmployeeAllowable;
        private TextBox _txt80CCD1EmployeeAmt;
        private TextBox _txt80CCCAllowable;
        private TextBox _txt80CCCAmt;
        private TextBox _txt80CAllowable;
        private TextBox _txt80CAmt;
        private TextBox _txt80CCD2EmployerAllowable;
        private TextBox _txt80CCD2EmployerAmt;
        private TextBox _txt80DAllowable;
        private TextBox _txt80DAmt;
        private TextBox _txt80DDAllowable;
        private TextBox _txt80DDAmt;
        private TextBox _txt80EAllowable;
        private TextBox _txt80EAmt;
        private TextBox _txt80DDBAllowable;
        private TextBox _txt80DDBAmt;
        private ComboBox _cbo80DDBType;
        private TextBox _txt80EEAllowable;
        private TextBox _txt80EEAmt;
        private TextBox _txt80GGAllowable;
        private TextBox _txt80GGAmt;
        private TextBox _txt80GAllowable;
        private TextBox _txt80GAmt;
        private TextBox _txt80GGCAllowable;
        private TextBox _txt80GGCAmt;
        private TextBox _txt80GGAAllowable;
        private TextBox _txt80GGAAmt;
        private TextBox _txt80QQBAllowable;
        private TextBox _txt80QQBAmt;
        private TextBox _txt80RRBAllowable;
        private TextBox _txt80RRBAmt;
        private TextBox _txt80UAllowable;
        private TextBox _txt80UAmt;
        private TextBox _txt80TTAAllowable;
        private TextBox _txt80TTAAmt;
        private TextBox _txt80TTBAllowable;
        private TextBox _txt80TTBAmt;
        private TextBox _txt80EEBAllowable;
        private TextBox _txt80EEBAmt;
        private TextBox _txt80EEAAllowable;
        private TextBox _txt80EEAAmt;
        private TextBox _txtParentsSeniorCitizen;
        private TextBox _txtParents;
        private TextBox _txtSelfAndFamilySeniorCitizen;
        private TextBox _txtSelfAndFamily;
        private ComboBox _cboParentsSeniorCitizenFlag;
        private ComboBox _cboSeniorCitizenFlag;
        private TextBox _txtEligibleAmountOfDedn;
        private TextBox _txtMedicalExpParentsSrCtzn;
        private TextBox _txtPrevHlthChckUpParentsSrCtzn;
        private TextBox _txtHlthInsPremParentsSrCtzn;
        private TextBox _txtPrevHlthChckUpParents;
        private TextBox _txtHlthInsPremParents;
        private TextBox _txtMedicalExpSlfFamSrCtzn;
        private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;
        private TextBox _txtHlthInsPremSlfFamSrCtzn;
        private TextBox _txtPrevHlthChckUpSlfFam;
        private TextBox _txtHealthInsPremSlfFam;
        private TextBox _txt80CCHAllowable;
        private TextBox _txt80CCHAmt;
        private ComboBox _cbo80DDBDiseaseName;
        private FarPoint.Win.Spread.SheetView _spr80cccPensionfund_Sheet1;
        private FarPoint.Win.Spread.SheetView _sprPRANNo_Sheet1;

        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }
            set
            {
                _txtTotalDeduction = value;
            }
        }

        internal virtual TextBox txtTotalDeductionAllowable
        {
            get
            {
                return _txtTotalDeductionAllowable;
            }
            set
            {
                _txtTotalDeductionAllowable = value;
            }
        }

        internal virtual TextBox txt80CCD1BAllowable
        {
            get
            {
                return _txt80CCD1BAllowable;
            }
            set
            {
                _txt80CCD1BAllowable = value;
            }
        }

        internal virtual TextBox txt80CCD1BAmt
        {
            get
            {
                return _txt80CCD1BAmt;
            }
            set
            {
                _txt80CCD1BAmt = value;
            }
        }

        internal virtual TextBox txt80CCD1EmployeeAllowable
        {
            get
            {
                return _txt80CCD1EmployeeAllowable;
            }
            set
            {
                _txt80CCD1EmployeeAllowable = value;
            }
        }

        internal virtual TextBox txt80CCD1EmployeeAmt
        {
            get
            {
                return _txt80CCD1EmployeeAmt;
            }
            set
            {
                _txt80CCD1EmployeeAmt = value;
            }
        }

        internal virtual TextBox txt80CCCAllowable
        {
            get
            {
                return _txt80CCCAllowable;
            }
            set
            {
                _txt80CCCAllowable = value;
            }
        }

        internal virtual TextBox txt80CCCAmt
        {
            get
            {
                return _txt80CCCAmt;
            }
            set
            {
                _txt80CCCAmt = value;
            }
        }

        internal virtual TextBox txt80CAllowable
        {
            get
            {
                return _txt80CAllowable;
            }
            set
            {
                _txt80CAllowable = value;
            }
        }

        internal virtual TextBox txt80CAmt
        {
            get
            {
                return _txt80CAmt;
            }
            set
            {
                _txt80CAmt = value;
            }
        }

        internal virtual TextBox txt80CCD2EmployerAllowable
        {
            get
            {
                return _txt80CCD2EmployerAllowable;
            }
            set
            {
                _txt80CCD2EmployerAllowable = value;
            }
        }

        internal virtual TextBox txt80CCD2EmployerAmt
        {
            get
            {
                return _txt80CCD2EmployerAmt;
            }
            set
            {
                _txt80CCD2EmployerAmt = value;
            }
        }

        internal virtual TextBox txt80DAllowable
        {
            get
            {
                return _txt80DAllowable;
            }
            set
            {
                _txt80DAllowable = value;
            }
        }

        internal virtual TextBox txt80DAmt
        {
            get
            {
                return _txt80DAmt;
            }
            set
            {
                _txt80DAmt = value;
            }
        }

        internal virtual TextBox txt80DDAllowable
        {
            get
            {
                return _txt80DDAllowable;
            }
            set
            {
                _txt80DDAllowable = value;
            }
        }

        internal virtual TextBox txt80DDAmt
        {
            get
            {
                return _txt80DDAmt;
            }
            set
            {
                _txt80DDAmt = value;
            }
        }

        internal virtual TextBox txt80EAllowable
        {
            get
            {
                return _txt80EAllowable;
            }
            set
            {
                _txt80EAllowable = value;
            }
        }

        internal virtual TextBox txt80EAmt
        {
            get
            {
                return _txt80EAmt;
            }
            set
            {
                _txt80EAmt = value;
            }
        }

        internal virtual TextBox txt80DDBAllowable
        {
            get
            {
                return _txt80DDBAllowable;
            }
            set
            {
                _txt80DDBAllowable = value;
            }
        }

        internal virtual TextBox txt80DDBAmt
        {
            get
            {
                return _txt80DDBAmt;
            }
            set
            {
                _txt80DDBAmt = value;
            }
        }

        internal virtual ComboBox cbo80DDBType
        {
            get
            {
                return _cbo80DDBType;
            }
            set
            {
                _cbo80DDBType = value;
            }
        }

        internal virtual TextBox txt80EEAllowable
        {
            get
            {
                return _txt80EEAllowable;
            }
            set
            {
                _txt80EEAllowable = value;
            }
        }

        internal virtual TextBox txt80EEAmt
        {
            get
            {
                return _txt80EEAmt;
            }
            set
            {
                _txt80EEAmt = value;
            }
        }

        internal virtual TextBox txt80GGAllowable
        {
            get
            {
                return _txt80GGAllowable;
            }
            set
            {
                _txt80GGAllowable = value;
            }
        }

        internal virtual TextBox txt80GGAmt
        {
            get
            {
                return _txt80GGAmt;
            }
            set
            {
                _txt80GGAmt = value;
            }
        }

        internal virtual TextBox txt80GAllowable
        {
            get
            {
                return _txt80GAllowable;
            }
            set
            {
                _txt80GAllowable = value;
            }
        }

        internal virtual TextBox txt80GAmt
        {
            get
            {
                return _txt80GAmt;
            }
            set
            {
                _txt80GAmt = value;
            }
        }

        internal virtual TextBox txt80GGCAllowable
        {
            get
            {
                return _txt80GGCAllowable;
            }
            set
            {
                _txt80GGCAllowable = value;
            }
        }

        internal virtual TextBox txt80GGCAmt
        {
            get
            {
                return _txt80GGCAmt;
            }
            set
            {
                _txt80GGCAmt = value;
            }
        }

        internal virtual TextBox txt80GGAAllowable
        {
            get
            {
                return _txt80GGAAllowable;
            }
            set
            {
                _txt80GGAAllowable = value;
            }
        }

        internal virtual TextBox txt80GGAAmt
        {
            get
            {
                return _txt80GGAAmt;
            }
            set
            {
                _txt80GGAAmt = value;
            }
        }

        internal virtual TextBox txt80QQBAllowable
        {
            get
            {
                return _txt80QQBAllowable;
            }
            set
            {
                _txt80QQBAllowable = value;
            }
        }

        internal virtual TextBox txt80QQBAmt
        {
            get
            {
                return _txt80QQBAmt;
            }
            set
            {
                _txt80QQBAmt = value;
            }
        }

        internal virtual TextBox txt80RRBAllowable
        {
            get
            {
                return _txt80RRBAllowable;
            }
            set
            {
                _txt80RRBAllowable = value;
            }
        }

        internal virtual TextBox txt80RRBAmt
        {
            get
            {
                return _txt80RRBAmt;
            }
            set
            {
                _txt80RRBAmt = value;
            }
        }

        internal virtual TextBox txt80UAllowable
        {
            get
            {
                return _txt80UAllowable;
            }
            set
            {
                _txt80UAllowable = value;
            }
        }

        internal virtual TextBox txt80UAmt
        {
            get
            {
                return _txt80UAmt;
            }
            set
            {
                _txt80UAmt = value;
            }
        }

        internal virtual TextBox txt80TTAAllowable
        {
            get
            {
                return _txt80TTAAllowable;
            }
            set
            {
                _txt80TTAAllowable = value;
            }
        }

        internal virtual TextBox txt80TTAAmt
        {
            get
            {
                return _txt80TTAAmt;
            }
            set
            {
                _txt80TTAAmt = value;
            }
        }

        internal virtual TextBox txt80TTBAllowable
        {
            get
            {
                return _txt80TTBAllowable;
            }
            set
            {
                _txt80TTBAllowable = value;
            }
        }

        internal virtual TextBox txt80TTBAmt
        {
            get
            {
                return _txt80TTBAmt;
            }
            set
            {
                _txt80TTBAmt = value;
            }
        }

        internal virtual TextBox txt80EEBAllowable
        {
            get
            {
                return _txt80EEBAllowable;
            }
            set
            {
                _txt80EEBAllowable = value;
            }
        }

        internal virtual TextBox txt80EEBAmt
        {
            get
            {
                return _txt80EEBAmt;
            }
            set
            {
                _txt80EEBAmt = value;
            }
        }

        internal virtual TextBox txt80EEAAllowable
        {
            get
            {
                return _txt80EEAAllowable;
            }
            set
            {
                _txt80EEAAllowable = value;
            }
        }

        internal virtual TextBox txt80EEAAmt
        {
            get
            {
                return _txt80EEAAmt;
            }
            set
            {
                _txt80EEAAmt = value;
            }
        }

        internal virtual TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }
            set
            {
                _txtParentsSeniorCitizen = value;
            }
        }

        internal virtual TextBox txtParents
        {
            get
            {
                return _txtParents;
            }
            set
            {
                _txtParents = value;
            }
        }

        internal virtual TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }
            set
            {
                _txtSelfAndFamilySeniorCitizen = value;
            }
        }

        internal virtual TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }
            set
            {
                _txtSelfAndFamily = value;
            }
        }

        internal virtual ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }
            set
            {
                _cboParentsSeniorCitizenFlag = value;
            }
        }

        internal virtual ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }
            set
            {
                _cboSeniorCitizenFlag = value;
            }
        }

        internal virtual TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }
            set
            {
                _txtMedicalExpParentsSrCtzn = value;
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }
            set
            {
                _txtPrevHlthChckUpParentsSrCtzn = value;
            }
        }

        internal virtual TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }
            set
            {
                _txtHlthInsPremParentsSrCtzn = value;
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }
            set
            {
                _txtPrevHlthChckUpParents = value;
            }
        }

        internal virtual TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }
            set
            {
                _txtHlthInsPremParents = value;
            }
        }

        internal virtual TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }
            set
            {
                _txtMedicalExpSlfFamSrCtzn = value;
            }
        }

        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }
            set
            {
                _txtPrevHlthChckUpSlfFamSrCtzn = value;
            }
        }

        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }
            set
            {
                _txtHlthInsPremSlfFamSrCtzn = value;
            }
        }

        internal virtual TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }
            set
            {
                _txtPrevHlthChckUpSlfFam = value;
            }
        }

        internal virtual TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }
            set
            {
                _txtHealthInsPremSlfFam = value;
            }
        }

        internal virtual TextBox txt80CCHAllowable
        {
            get
            {
                return _txt80CCHAllowable;
            }
            set
            {
                _txt80CCHAllowable = value;
            }
        }

        internal virtual TextBox txt80CCHAmt
        {
            get
            {
                return _txt80CCHAmt;
            }
            set
            {
                _txt80CCHAmt = value;
            }
        }

        internal virtual ComboBox cbo80DDBDiseaseName
        {
            get
            {
                return _cbo80DDBDiseaseName;
            }
            set
            {
                _cbo80DDBDiseaseName = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80cccPensionfund_Sheet1
        {
            get
            {
                return _spr80cccPensionfund_Sheet1;
            }
            set
            {
                _spr80cccPensionfund_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPRANNo_Sheet1
        {
            get
            {
                return _sprPRANNo_Sheet1;
            }
            set
            {
                _sprPRANNo_Sheet1 = value;
            }
        }
    }
}
