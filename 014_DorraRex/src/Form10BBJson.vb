' The Form 10BB JSON layouts that frm10BB writes and reads (Form10BB22MainJson: fields at the top level;
' Form10BBMainJson: the older layout with the same fields under "Form10bb"). BriteRex.API21 (003) holds
' only the AY 2023-24 layout (FORM10BB23MainWithMetaDataJson); these two are written from frm10BB's calls.
Namespace Global.BriteRex.API21

    ''' <summary>
    ''' Its fields come from Form10BBFieldsJson and sit at the top level of the JSON, next to
    ''' CreationInfo and Form_Details. With a serializer's default naming each property name is the
    ''' key as written, so renaming a property renames its key.
    ''' </summary>
    Public Class Form10BB22MainJson
        Inherits Form10BBFieldsJson

        Public Property CreationInfo As CreationinfoJson
        Public Property Form_Details As Form_DetailsJson

        Public Class CreationinfoJson
            Public Property SWVersionNo As String
            Public Property SWCreatedBy As String
            Public Property JSONCreatedBy As String
            Public Property JSONCreationDate As String
            Public Property IntermediaryCity As String
        End Class

        Public Class Form_DetailsJson
            Public Property formVersion As String
            Public Property schemaVersion As String
        End Class

        ''' <summary>
        ''' This class is nested here but both layouts use it, because
        ''' Form10BBFieldsJson.form10bbAddress refers to it; moving or renaming it changes
        ''' Form10BBMainJson as well.
        ''' </summary>
        Public Class Form10bbaddressJson
            Public Property addrLine1 As String
            Public Property addrLine2 As String
            ''' <summary>
            ''' The Long? and Short? codes can be left Nothing and then stay null, while country is
            ''' a plain Short and always carries a number, 0 when never set.
            ''' </summary>
            Public Property postOffice As Long?
            Public Property locality As Long?
            Public Property district As Long?
            Public Property state As Short?
            Public Property country As Short
            Public Property pincode As Long?
            Public Property zipcode As String
            Public Property foreignPostOffice As String
            Public Property foreignLocality As String
            Public Property foreignDistrict As String
            Public Property foreignState As String
        End Class

        Public Class Form10bbothinvestdetailsJson
            Public Property invstNatr As String
            ''' <summary>
            ''' invstAmt is a plain Long, so an entry with no amount holds 0 rather than null.
            ''' </summary>
            Public Property invstAmt As Long
            Public Property invstPrd As String
        End Class
    End Class

    ''' <summary>
    ''' It holds the same shared fields one level down, under the key Form10bb, where
    ''' Form10BB22MainJson puts them at the top level.
    ''' </summary>
    Public Class Form10BBMainJson
        Public Property Form10bb As Form10bbJson

        Public Class Form10bbJson
            Inherits Form10BBFieldsJson
            ''' <summary>
            ''' Only the older layout has firmRegNum; both layouts also carry verFirmRegNum from the
            ''' shared fields.
            ''' </summary>
            Public Property firmRegNum As String
        End Class
    End Class

    ''' <summary>The fields of Form 10BB that both layouts share.</summary>
    Public Class Form10BBFieldsJson
        Public Property salut1 As String
        Public Property assesseName As String
        Public Property pan As String
        Public Property salut2 As String
        Public Property headOfficePlace As String
        Public Property branchTxt As String
        Public Property salut3 As String
        Public Property salut4 As String
        Public Property salut5 As String
        Public Property salut6 As String
        Public Property salut7 As String
        Public Property salut8 As String
        Public Property salut9 As String
        Public Property negRptRsnTxt As String
        Public Property caName As String
        Public Property caRegNum As String
        Public Property auditDt As String
        Public Property address2 As String
        Public Property caPlace As String
        Public Property caSignDt As String
        ''' <summary>
        ''' The address is a nested object and stays Nothing until a caller assigns it.
        ''' </summary>
        Public Property form10bbAddress As Form10BB22MainJson.Form10bbaddressJson
        Public Property assmentYear As String
        Public Property subClause As String
        Public Property notfNum As String
        Public Property notfDt As String
        Public Property actvtyNatr As String
        ''' <summary>
        ''' The amount properties are plain Long, so an amount that was never set holds 0, not null,
        ''' and only whole numbers fit.
        ''' </summary>
        Public Property totPrevIncmAmt As Long
        Public Property prevIncmAppAmt As Long
        Public Property prevIncmAccAmt As Long
        Public Property prevIncmExcAmt As Long
        Public Property incmNotExcAppFlag As String
        Public Property incmNotExcAppTxt As String
        Public Property incmExcAppFlag As String
        Public Property incmExcAppTxt As String
        Public Property incmExcNonUtlFlag As String
        Public Property incmExcNonUtlTxt As String
        Public Property othInvstFlag As String
        ''' <summary>
        ''' The list is Nothing until a caller assigns one, so code that adds entries must create it
        ''' first.
        ''' </summary>
        Public Property form10bbOthInvestDetails As List(Of Form10BB22MainJson.Form10bbothinvestdetailsJson)
        Public Property bussObjFlag As String
        Public Property sepBoaFlag As String
        Public Property incmAmt As Long
        Public Property prevIncmPaidFlag As String
        Public Property prevIncmPaidTxt As String
        Public Property volContriFlag As String
        Public Property volContriTxt As String
        Public Property anonDonFlag As String
        Public Property donAmt As Long
        Public Property verPlace As String
        Public Property verDt As String
        Public Property verFirmRegNum As String
    End Class

End Namespace
