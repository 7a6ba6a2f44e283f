Option Strict On
Option Explicit On

Namespace My.Resources

    'The images that the forms name (My.Resources.X): blank placeholders, since the program's own
    'pictures are not part of its files. Each is a small transparent bitmap.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private Function Blank() As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property Audit() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Auto_Backup() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Back() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property BackGround12() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Bill_to_GalreRen_Admin() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Business() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property CA() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Calc() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Capital_Gain() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Close() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Computation() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Data_Backup() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Deduction3() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Excel() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Export() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Fill() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property FillfromDIT() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Financial_Desktop() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Form_27D() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Gstimg2() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Home() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property House_Property() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property ITRV() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Import1() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property IncomeViolet() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Left_Arrow() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Lock() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Log_Out() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Mail() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Mini_Log__Out() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Notepad() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property OS() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property PreData2() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Prefil() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Preview() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property PreviousYear() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Print() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property SMS() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Salary() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Save() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Search() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Shut_Down() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property SplashScreen() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property TDS() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property TaxProAIR() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Traces() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Tree_icon() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property UnLock() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property VioletBackGround() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property WORD() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property Wealth_Tax() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property _26AS() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property _Next() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property _Option() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property _Return() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property blink() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property copy() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property eTDS() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property help() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property new2() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property pdf() As Global.System.Drawing.Bitmap = Blank()
        Friend ReadOnly Property refresh() As Global.System.Drawing.Bitmap = Blank()
    End Module
End Namespace
