using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        private void sprITR2SchFAG_ComboCloseUp( object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e )
        {
            string st;
            if ( sprITR2SchFAG_Sheet1.Cells[ e.Row, 0 ].Text.Contains( "-" ) )
            {
                st = sprITR2SchFAG_Sheet1.Cells[ e.Row, 0 ].Text;
                sprITR2SchFAG_Sheet1.Cells[ e.Row, 0 ].Text = st.Split( '-' )[ 0 ].Trim();
                sprITR2SchFAG_Sheet1.Cells[ e.Row, 1 ].Text = st.Split( '-' )[ 1 ].Trim();
            }
        }

        private void sprITR2SchFAG_KeyDown( object sender, System.Windows.Forms.KeyEventArgs e )
        {
            string st;
            if ( sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text.Contains( "-" ) )
            {
                st = sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text;
                sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text = st.Split( '-' )[ 0 ].Trim();
                sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 1 ].Text = st.Split( '-' )[ 1 ].Trim();
            }
        }

        private void sprITR2SchFAG_KeyUp( object sender, System.Windows.Forms.KeyEventArgs e )
        {
            string st;
            if ( sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text.Contains( "-" ) )
            {
                st = sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text;
                sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 1 ].Text = st.Split( '-' )[ 0 ].Trim();
                sprITR2SchFAG_Sheet1.Cells[ sprITR2SchFAG_Sheet1.ActiveRowIndex, 0 ].Text = st.Split( '-' )[ 1 ].Trim();
            }
        }

        private void sprOI_Change( object sender, FarPoint.Win.Spread.ChangeEventArgs e )
        {
            sprSchBP_Sheet1.Cells[ 51, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 37, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 52, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 52, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 53, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 63, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 54, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 72, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 55, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 94, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 84, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 64, 4 ].Value );
            sprSchBP_Sheet1.Cells[ 85, 5 ].Value = Conversion.Val( sprOI_Sheet1.Cells[ 83, 4 ].Value );
        }

        private void ImportFromJson( string FileName )
        {
            var jsonitr5 = new BriteRex.API21.ITR5_26MainJson();
            jsonitr5 = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR5_26MainJson>( File.ReadAllText( FileName ) );
            if ( jsonitr5 == null || jsonitr5.ITR == null || Information.IsNothing( jsonitr5.ITR.ITR5 ) )
            {
                TPITRMod1.ShowErrorMessage( "Please select ITR-5 Json file." );
                return;
            }
            BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json itr5;
            // PART-A
            itr5 = jsonitr5.ITR.ITR5;
            ImportPartA_GEN1( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportPartA_GEN2( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportPARTA_BS( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportPartA_PL( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            if ( !Information.IsNothing( jsonitr5.ITR.ITR5.PARTA_OI ) )
            {
                itr5 = jsonitr5.ITR.ITR5;
                ImportPartA_OI( ref itr5 );
                jsonitr5.ITR.ITR5 = itr5;
            }
            itr5 = jsonitr5.ITR.ITR5;
            ImportPARTA_QD( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportVerification_HP( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;

            // SCHEDULE BP
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleBP( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE DPM
            if ( !Information.IsNothing( jsonitr5.ITR.ITR5.ScheduleDPM ) )
            {
                itr5 = jsonitr5.ITR.ITR5;
                ImportScheduleDPM( ref itr5 );
                jsonitr5.ITR.ITR5 = itr5;
            }
            // SCHEDULE DOA
            if ( !Information.IsNothing( jsonitr5.ITR.ITR5.ScheduleDOA ) )
            {
                itr5 = jsonitr5.ITR.ITR5;
                ImportScheduleDOA( ref itr5 );
                jsonitr5.ITR.ITR5 = itr5;
            }
            // SCHEDULE DEP-DCG & ESR-OS
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleDEP_DCG( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleESR_OS( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SHORT-TERM
            itr5 = jsonitr5.ITR.ITR5;
            ImportShortTermCapGain( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // LONG-TERM
            itr5 = jsonitr5.ITR.ITR5;
            ImportLongTermCapGain( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE CG
            if ( !Information.IsNothing( jsonitr5.ITR.ITR5.ScheduleCG ) )
            {
                itr5 = jsonitr5.ITR.ITR5;
                ImportScheduleCG( ref itr5 );
                jsonitr5.ITR.ITR5 = itr5;
            }
            // SCHEDULE VDA
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleVDA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE CYLA
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleCYLA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE BFLA
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleBFLA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE CFL
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleCFL( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE UD, 10A, 10AA
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleUD_10A_10AA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE 80G, SCHEDULE 80GGA, SCHEDULE 80RA
            itr5 = jsonitr5.ITR.ITR5;
            ImportSchedule80G_80GGA_80RA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE 80GGC, SCHEDULE 80-IAC ,SCHEDULE 80LA
            itr5 = jsonitr5.ITR.ITR5;
            ImportSchedule80GGC_80IAC_80LA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE 80-IA, SCHEDULE 80IB, SCHEDULE 80IC, SCHEDULE 80P
            itr5 = jsonitr5.ITR.ITR5;
            ImportSchedule80IA_80IB_80IC_80P( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE VI-A
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleVIA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE AMT, AMTC
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleAMT_AMTC( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE SI, EI, IT, TDS2, TDS3, TCS, PTI
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // TPSA
            itr5 = jsonitr5.ITR.ITR5;
            ImportTPSA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // FSI, TR
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleFSI_TR( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // FA
            itr5 = jsonitr5.ITR.ITR5;
            ImportScheduleFA( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            // SCHEDULE 112A, 115AD
            itr5 = jsonitr5.ITR.ITR5;
            ImportSchedule112A_115AD( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;

            sprIncChargebleIT3_Change( RuntimeHelpers.GetObjectValue( new object() ), new FarPoint.Win.Spread.ChangeEventArgs( new FarPoint.Win.Spread.SpreadView( sprIncChargebleIT3 ), 0, 0 ) );
            sprAdvanceTax_Change( RuntimeHelpers.GetObjectValue( new object() ), new FarPoint.Win.Spread.ChangeEventArgs( new FarPoint.Win.Spread.SpreadView( sprAdvanceTax ), 0, 0 ) );
            sprTDS16A_Change( RuntimeHelpers.GetObjectValue( new object() ), new FarPoint.Win.Spread.ChangeEventArgs( new FarPoint.Win.Spread.SpreadView( sprTDS16A ), 0, 0 ) );
            sprTDS26QB_Change( RuntimeHelpers.GetObjectValue( new object() ), new FarPoint.Win.Spread.ChangeEventArgs( new FarPoint.Win.Spread.SpreadView( sprTDS26QB ), 0, 0 ) );
            sprTCS_Change( RuntimeHelpers.GetObjectValue( new object() ), new FarPoint.Win.Spread.ChangeEventArgs( new FarPoint.Win.Spread.SpreadView( sprTCS ), 0, 0 ) );
            // PART B-TI
            itr5 = jsonitr5.ITR.ITR5;
            ImportPartB_TI( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
            itr5 = jsonitr5.ITR.ITR5;
            ImportPartB_TTI( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;

            // SCHEDULE 115TD
            itr5 = jsonitr5.ITR.ITR5;
            ImportSchedule115TD( ref itr5 );
            jsonitr5.ITR.ITR5 = itr5;
        }
    }
}
